' Lists TENPO rows for one company inside a code range, optionally narrowed by a code or name LIKE
' search, and lets the user print, write PDF or CSV, or pick a row to hand back to the caller.
' Load runs common start-up, opens or adopts the database connection, and reads the
' screen-definition XML into mudt項目Data, which then supplies the grid headers, the title and the
' CSV headings. Shown sets up the function-key panel and runs the first query. Each key press is
' routed through CntFP_cntFkey_Down. mblnFkeyUse holds which keys are enabled and is pushed to the
' panel by subFkey_Function. Query results land in the shared gDBTable, and a chosen row is
' returned through gblnOutFlag, gintOutCD and gstrOutNM.
Option Explicit On

Imports clsCommDB.mclsCommDB
Imports clsTENPO.mclsTENPO
Imports Oracle.DataAccess
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types

Public Class mFrmTenpo_OUT
    Inherits System.Windows.Forms.Form

    '変数定義(宣言)
    Public mcnnMate As OracleConnection = New OracleConnection
    Dim mcmdMate As OracleCommand = New OracleCommand

    ''' <summary>
    ''' In mode 0 the F12 select key is enabled and choosing a row closes the form. Load switches to
    ''' 1 when no company was passed in.
    ''' </summary>
    Public gintInMode As Integer = 0                       '0:検索 1:データ出力
    ''' <summary>
    ''' Goes straight into WHERE KAISYA of every query. A value of 0 at Load means no caller set it,
    ''' so Load substitutes gintIni会社 and turns on all item flags.
    ''' </summary>
    Public gintInKaisya As Integer                '会社コード
    ''' <summary>
    ''' Item flags indexed the same way as mudt項目Data: indexes 2 to 38 pick the SELECT columns and
    ''' grid columns, and index 0 decides whether print and export keys are enabled. New sizes the
    ''' array.
    ''' </summary>
    Public gblnIn有効() As Boolean
    ''' <summary>
    ''' Set True by sbOutData_Set and False by F1 or the exit button, so a caller can tell a chosen
    ''' row from a plain close.
    ''' </summary>
    Public gblnOutFlag As Boolean
    ''' <summary>
    ''' Declared Long, but sbOutData_Set fills it through CInt, so codes must fit an Integer.
    ''' </summary>
    Public gintOutCD As Long
    Public gstrOutNM As String

    ''' <summary>
    ''' fcMakeSQL_WhereAdd sets this to 1 for a code search or 2 for a name search, and
    ''' pnlCd_Kana_Ctrl resets it to 0.
    ''' </summary>
    Dim mintSearchMode As Integer '0-なし 1-コード 2-名称 3-両方
    Dim mstrSearch1 As String
    Dim mstrSearch2 As String
    ''' <summary>
    ''' Filled by plain array assignment from gblnIn有効 in fcMakeSQL_Main and sbSearch_Syori, so both
    ''' names refer to the same array afterwards and a caller's later change to gblnIn有効 shows here
    ''' too.
    ''' </summary>
    Dim mbln有効() As Boolean
    ''' <summary>
    ''' Enabled-state per function-key number (1 to 24). subChangeState, fcGet_Exec and
    ''' subProc_Cancel edit it, and subFkey_Function pushes it to CntFP to redraw.
    ''' </summary>
    Dim mblnFkeyUse(24) As Boolean
    Dim mDBTable As New DataTable

    ''' <summary>
    ''' Default code range used when the range boxes are empty; 99999 is the largest five-digit code
    ''' the boxes accept.
    ''' </summary>
    Public mintCD_From As Integer, mintCD_To As Integer
    ''' <summary>
    ''' Function-key numbers as produced by mfrm_KeyDown (F1 gives 1), used both as indexes into
    ''' mblnFkeyUse and as cases in CntFP_cntFkey_Down.
    ''' </summary>
    Const F終了 = 1
    Const F中止 = 3
    Const F印刷 = 5
    Const F即印刷 = 6
    Const FＰＤＦ = 7
    Const FＣＳＶ = 8
    Const F検索 = 11
    Const F選択 = 12

    '画面定義XML構造
    Structure XmlData
        ''' <summary>
        ''' Each field holds one comma-separated record of 14 values that sub各項目定義変換処理 splits into a
        ''' 項目 slot. XmlSerializer matches public field names to XML element names, so renaming a
        ''' field breaks loading of existing files.
        ''' </summary>
        Public Xml名称 As String
        Public Xml会社 As String
        Public Xml店舗 As String
        Public Xml漢字 As String
        Public Xml仮名 As String
        Public Xml郵便番号 As String
        Public Xml住所1 As String
        Public Xml住所2 As String
        Public Xml電話番号 As String
        Public XmlFAX As String
        Public Xmlグループ As String
        Public Xml業態 As String
        Public Xml部課 As String
        Public Xml売場面積 As String
        Public Xml従業員数 As String
        Public Xml今回棚卸 As String
        Public Xml前回棚卸 As String
        Public Xml次回棚卸 As String
        Public Xml振込銀行 As String
        Public Xml振込支店 As String
        Public Xml口座種別 As String
        Public Xml口座番号 As String
        Public Xml口座名称 As String
        Public Xml振込銀行CD As String
        Public Xml振込支店CD As String
        Public Xml振込依頼人CD As String
        Public Xml振込依頼人Kana As String
        Public Xml振込銀行Kana As String
        Public Xml振込支店Kana As String
        Public Xml財務CD1 As String
        Public Xml財務CD2 As String
        Public Xml財務CD3 As String
    End Structure
    'XMLファイル名
    Dim mstr画面定義_File As String = "\INI\H1203MT_店舗マスターメンテ.xml"
    'XMLファイルパス 
    Dim mstrXml画面定義_File As String
    'XML読込(移送元ファイルも同一エンコードのこと)
    Dim Shift_JIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
    'XML変数 
    Dim mXml画面定義 As XmlData = Nothing
    ''' <summary>
    ''' Built for XmlData and used with the Shift_JIS reader. The XML's declared encoding must agree
    ''' with that reader, or deserialization fails.
    ''' </summary>
    Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(XmlData))
    'コンボボックス展開前の位置と幅
    Dim intSaveLeft As Integer
    Dim intSaveSize As Integer
    '画面内部変数定義 
    Structure 項目
        ''' <summary>
        ''' One screen item parsed from the XML. mstrName feeds headers and titles once '*' and ':'
        ''' are removed, and mintLevel 0 hides the ZAIMU columns and drops them from the CSV.
        ''' </summary>
        Public mstrName As String
        Public mintLevel As Integer
        Public mintTag As Integer
        Public mintLine As Integer
        Public mintPos1 As Integer
        Public mintPos2 As Integer
        Public mintPos3 As Integer
        Public mintPos4 As Integer
        Public mintIndex As Integer
        Public mintTabStop As Integer
        Public mintHome As Integer
        Public mstrNewSet As String
        Public mstrMemo1 As String
        Public mstrMemo2 As String
    End Structure
    ''' <summary>
    ''' Slots 0 to 38 are addressed by item number. Slot 0 gets only mintHome and mstrMemo1. Slots
    ''' 29 to 35 are not filled by subXml_to_項目Data and keep their default values.
    ''' </summary>
    Dim mudt項目Data(38) As 項目
    ''' <summary>
    ''' 画面定義ＸＭＬ読込(ReadXml)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subXml_画面定義_Read()
        ' With gintSYS_TYPE 1 the system directory is tried first, and the application path is
        ' used when the file is not there. Any other type goes straight to the application path,
        ' which Load sets before this runs.
        With gobjCommDB
            If .gintSYS_TYPE = 1 Then
                mstrXml画面定義_File = .mstrSYSTEM_DIR & mstr画面定義_File
                If Not System.IO.File.Exists(mstrXml画面定義_File) Then
                    mstrXml画面定義_File = gstrAPL_PATH & mstr画面定義_File
                End If
            Else
                mstrXml画面定義_File = gstrAPL_PATH & mstr画面定義_File
            End If
        End With
        '同一エンコードでないとシリアライズできない 
        Dim objStreamReader As New System.IO.StreamReader(mstrXml画面定義_File, Shift_JIS)
        Try
            ' subXml_to_項目Data runs inside the Try, so a record that is too short or holds
            ' non-numeric text ends in the same error message box as a bad XML file. In that case
            ' the headers stay unset.
            mXml画面定義 = CType(serializer.Deserialize(objStreamReader), XmlData)
            objStreamReader.Close()
            subXml_to_項目Data()
        Catch ex As Exception
            objStreamReader.Close()
            MsgBox(mstrXml画面定義_File & " エラー")           'エラーメッセージを表示する 
        End Try
    End Sub

    Private Sub subXml_to_項目Data()
        ' Slot 0 gets a fixed home value here. From the 名称 record it keeps only element 12 (via
        ' the _Sub variant), so that record needs at least 13 elements.
        mudt項目Data(0).mintHome = 14
        Dim strData() As String
        ' Split gives a zero-based array in record order. For example,
        ' "名,1,0,2,10,20,30,40,3,1,0,,a,b" gives mstrName "名", mintLevel 1, mintTag 0, mintPos4
        ' 40, mstrNewSet "" and mstrMemo2 "b".
        strData = Split(mXml画面定義.Xml名称, ",")
        Call sub各項目定義変換処理_Sub(strData, 0)
        strData = Split(mXml画面定義.Xml会社, ",")
        Call sub各項目定義変換処理(strData, 1)
        strData = Split(mXml画面定義.Xml店舗, ",")
        Call sub各項目定義変換処理(strData, 2)
        strData = Split(mXml画面定義.Xml漢字, ",")
        Call sub各項目定義変換処理(strData, 3)
        strData = Split(mXml画面定義.Xml仮名, ",")
        Call sub各項目定義変換処理(strData, 4)
        strData = Split(mXml画面定義.Xml郵便番号, ",")
        Call sub各項目定義変換処理(strData, 5)
        strData = Split(mXml画面定義.Xml住所1, ",")
        Call sub各項目定義変換処理(strData, 6)
        strData = Split(mXml画面定義.Xml住所2, ",")
        Call sub各項目定義変換処理(strData, 7)
        strData = Split(mXml画面定義.Xml電話番号, ",")
        Call sub各項目定義変換処理(strData, 8)
        strData = Split(mXml画面定義.XmlFAX, ",")
        Call sub各項目定義変換処理(strData, 9)
        strData = Split(mXml画面定義.Xmlグループ, ",")
        Call sub各項目定義変換処理(strData, 10)
        strData = Split(mXml画面定義.Xml業態, ",")
        Call sub各項目定義変換処理(strData, 11)
        strData = Split(mXml画面定義.Xml部課, ",")
        Call sub各項目定義変換処理(strData, 12)
        strData = Split(mXml画面定義.Xml売場面積, ",")
        Call sub各項目定義変換処理(strData, 13)
        strData = Split(mXml画面定義.Xml従業員数, ",")
        Call sub各項目定義変換処理(strData, 14)
        strData = Split(mXml画面定義.Xml今回棚卸, ",")
        ' The three stock-take records are not stored in field order: 今回 goes to slot 16, 前回 to 17
        ' and 次回 to 15. These match the TANA_DATE, ZEN_TANA_DATE and NEXT_TANA_DATE column
        ' mappings elsewhere.
        Call sub各項目定義変換処理(strData, 16)
        strData = Split(mXml画面定義.Xml前回棚卸, ",")
        Call sub各項目定義変換処理(strData, 17)
        strData = Split(mXml画面定義.Xml次回棚卸, ",")
        Call sub各項目定義変換処理(strData, 15)
        ' In VB, comparing a String with Nothing using = is true for both a missing element and an
        ' empty one. Either way these optional records are skipped, and their slots keep mintLevel
        ' 0 and a Nothing name.
        If mXml画面定義.Xml振込銀行 = Nothing Then
        Else
            strData = Split(mXml画面定義.Xml振込銀行, ",")
            Call sub各項目定義変換処理(strData, 18)
        End If
        If mXml画面定義.Xml振込支店 = Nothing Then
        Else
            strData = Split(mXml画面定義.Xml振込支店, ",")
            Call sub各項目定義変換処理(strData, 19)
        End If
        If mXml画面定義.Xml口座種別 = Nothing Then
        Else
            strData = Split(mXml画面定義.Xml口座種別, ",")
            Call sub各項目定義変換処理(strData, 20)
        End If
        If mXml画面定義.Xml口座番号 = Nothing Then
        Else
            strData = Split(mXml画面定義.Xml口座番号, ",")
            Call sub各項目定義変換処理(strData, 21)
        End If
        If mXml画面定義.Xml口座名称 = Nothing Then
        Else
            strData = Split(mXml画面定義.Xml口座名称, ",")
            Call sub各項目定義変換処理(strData, 22)
        End If
        If mXml画面定義.Xml振込銀行CD = Nothing Then
        Else
            strData = Split(mXml画面定義.Xml振込銀行CD, ",")
            Call sub各項目定義変換処理(strData, 23)
        End If
        If mXml画面定義.Xml振込支店CD = Nothing Then
        Else
            strData = Split(mXml画面定義.Xml振込支店CD, ",")
            Call sub各項目定義変換処理(strData, 24)
        End If
        If mXml画面定義.Xml振込依頼人CD = Nothing Then
        Else
            strData = Split(mXml画面定義.Xml振込依頼人CD, ",")
            Call sub各項目定義変換処理(strData, 25)
        End If
        ' The bank and branch Kana records go to slots 27 and 28, and the requester Kana below
        ' goes to 26. The requester code above uses slot 25, so slot order differs from field
        ' order here as well.
        If mXml画面定義.Xml振込銀行Kana = Nothing Then
        Else
            strData = Split(mXml画面定義.Xml振込銀行Kana, ",")
            Call sub各項目定義変換処理(strData, 27)
        End If
        If mXml画面定義.Xml振込支店Kana = Nothing Then
        Else
            strData = Split(mXml画面定義.Xml振込支店Kana, ",")
            Call sub各項目定義変換処理(strData, 28)
        End If
        If mXml画面定義.Xml振込依頼人Kana = Nothing Then
        Else
            strData = Split(mXml画面定義.Xml振込依頼人Kana, ",")
            Call sub各項目定義変換処理(strData, 26)
        End If
        If mXml画面定義.Xml財務CD1 = Nothing Then
        Else
            ' The 財務 records go to slots 36 to 38. If a record is absent its mintLevel stays 0,
            ' and sbSetColum有効 and the CSV writers then leave that ZAIMU column out.
            strData = Split(mXml画面定義.Xml財務CD1, ",")
            Call sub各項目定義変換処理(strData, 36)
        End If
        If mXml画面定義.Xml財務CD2 = Nothing Then
        Else
            strData = Split(mXml画面定義.Xml財務CD2, ",")
            Call sub各項目定義変換処理(strData, 37)
        End If
        If mXml画面定義.Xml財務CD3 = Nothing Then
        Else
            strData = Split(mXml画面定義.Xml財務CD3, ",")
            Call sub各項目定義変換処理(strData, 38)
        End If
        ' Headers are applied only after every slot is filled, because the grid column mapping
        ' reads slots 2 through 38.
        Call SubDgvBody_Set()     'DatagridViewTextbox名称を設定
    End Sub
    ''' <summary>
    ''' Expects at least 14 elements with numeric text in positions 1 to 10. A shorter record throws
    ''' IndexOutOfRangeException and non-numeric text throws InvalidCastException; both are caught
    ''' by subXml_画面定義_Read's Try.
    ''' </summary>
    Private Sub sub各項目定義変換処理(ByVal strData() As String, ByVal intI As Integer)
        With mudt項目Data(intI)
            .mstrName = strData(0)
            .mintLevel = CInt(strData(1))
            .mintTag = CInt(strData(2))
            .mintLine = CInt(strData(3))
            .mintPos1 = CInt(strData(4))
            .mintPos2 = CInt(strData(5))
            .mintPos3 = CInt(strData(6))
            .mintPos4 = CInt(strData(7))
            .mintIndex = CInt(strData(8))
            .mintTabStop = CInt(strData(9))
            .mintHome = CInt(strData(10))
            .mstrNewSet = strData(11)
            .mstrMemo1 = strData(12)
            .mstrMemo2 = strData(13)
        End With
    End Sub
    ''' <summary>
    ''' Copies only element 12 into mstrMemo1 and leaves the slot's other members as they were.
    ''' </summary>
    Private Sub sub各項目定義変換処理_Sub(ByVal strData() As String, ByVal intI As Integer)
        With mudt項目Data(intI)
            .mstrMemo1 = strData(12)
        End With
    End Sub
    ''' <summary>
    ''' 各Datagridherder名称設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SubDgvBody_Set()
        ' Each header is the slot's mstrName with every '*' and ':' removed and then trimmed; for
        ' example "*店舗 :" becomes "店舗", and the CD header then gets "ｺｰﾄﾞ" appended. Every column
        ' name used here must exist in dgvBody, or the lookup returns Nothing and the assignment
        ' throws.
        dgvBody.Columns("CD").HeaderText = Trim((Replace(Replace(mudt項目Data(2).mstrName, "*", ""), ":", ""))) + "ｺｰﾄﾞ"
        dgvBody.Columns("NM").HeaderText = Trim((Replace(Replace(mudt項目Data(3).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("KANA").HeaderText = Trim((Replace(Replace(mudt項目Data(4).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("ZIPCD").HeaderText = Trim((Replace(Replace(mudt項目Data(5).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("ADDR1").HeaderText = Trim((Replace(Replace(mudt項目Data(6).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("ADDR2").HeaderText = Trim((Replace(Replace(mudt項目Data(7).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("TEL").HeaderText = Trim((Replace(Replace(mudt項目Data(8).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("FAX").HeaderText = Trim((Replace(Replace(mudt項目Data(9).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("GRUP").HeaderText = Trim((Replace(Replace(mudt項目Data(10).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("GYOUTAICD").HeaderText = Trim((Replace(Replace(mudt項目Data(11).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("BUKACD").HeaderText = Trim((Replace(Replace(mudt項目Data(12).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("URI_MEMSEKI").HeaderText = Trim((Replace(Replace(mudt項目Data(13).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("NSUU").HeaderText = Trim((Replace(Replace(mudt項目Data(14).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("NEXT_TANA_DATE").HeaderText = Trim((Replace(Replace(mudt項目Data(15).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("TANA_DATE").HeaderText = Trim((Replace(Replace(mudt項目Data(16).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("ZEN_TANA_DATE").HeaderText = Trim((Replace(Replace(mudt項目Data(17).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("FBANK").HeaderText = Trim((Replace(Replace(mudt項目Data(18).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("FSTEN").HeaderText = Trim((Replace(Replace(mudt項目Data(19).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("KKUBN").HeaderText = Trim((Replace(Replace(mudt項目Data(20).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("FKOZA").HeaderText = Trim((Replace(Replace(mudt項目Data(21).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("FNAME").HeaderText = Trim((Replace(Replace(mudt項目Data(22).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("FBANKCD").HeaderText = Trim((Replace(Replace(mudt項目Data(23).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("FSTENCD").HeaderText = Trim((Replace(Replace(mudt項目Data(24).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("ZAIMUCD1").HeaderText = Trim((Replace(Replace(mudt項目Data(36).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("ZAIMUCD2").HeaderText = Trim((Replace(Replace(mudt項目Data(37).mstrName, "*", ""), ":", "")))
        dgvBody.Columns("ZAIMUCD3").HeaderText = Trim((Replace(Replace(mudt項目Data(38).mstrName, "*", ""), ":", "")))
    End Sub

    ''' <summary>
    ''' Attached to both range boxes in mfrm_Shown, so a click selects the whole box text ready for
    ''' overtyping.
    ''' </summary>
    Private Sub subTextBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        CType(sender, System.Windows.Forms.TextBox).SelectAll()
    End Sub
    ''' <summary>
    ''' Called before Load. gobjTenpo must already exist, because both flag arrays are sized from
    ''' its gbln有効.
    ''' </summary>
    Public Sub New()
        '
        ' この呼び出しは Windows フォーム デザイナで必要です。
        '
        InitializeComponent()
        '
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        '
        ReDim gblnIn有効(gobjTenpo.gbln有効.Length)
        ReDim mbln有効(gobjTenpo.gbln有効.Length)

    End Sub
    ''' <summary>
    ''' Order matters: the path and common start come first, then the connection, the settings, the
    ''' screen XML (which needs gstrAPL_PATH), the caller defaults, and finally the range controls
    ''' and combos.
    ''' </summary>
    Private Sub mfrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strTitle As String
        Dim i As Integer

        '今起動しているソフトのバージョンを取得
        gstrVER = "Ver " & Me.ProductVersion
        ' Set before subXml_画面定義_Read, which falls back to this path when locating the screen
        ' definition.
        gstrAPL_PATH = Application.StartupPath
        '引数を取ってくる（Main.exe側で設定）
        gobjCommDB.mstrPATH = gstrAPL_PATH

        '共通処理開始 
        If gobjCommDB.pfc共通開始(Nothing) = False Then
            ' End stops the whole process at once, so no FormClosed clean-up runs on this path.
            MsgBox("プログラム開始できませんでした。強制終了いたします。")
            End
        End If

        'DB状態の確認
        If Me.mcnnMate.State = ConnectionState.Closed Then
            ' The form's own connection is Closed unless a caller opened one, so in the normal
            ' case gobjCommDB opens and owns the connection.
            If gobjCommDB.pfcDBOpen() = False Then
                MsgBox("データベースに接続できませんでした。強制終了いたします。")
                End
            End If
        Else
            ' A connection opened by the caller is adopted instead, so every query below runs on
            ' it.
            gobjCommDB.mcnnMate = mcnnMate
        End If

        ' gobjTenpo runs the grid query and the name lookups, so it must share the same connection
        ' and common object before any query.
        gobjTenpo.mcnnMate = gobjCommDB.mcnnMate
        gobjTenpo.mobjcommDB = gobjCommDB

        'システム日付と時間の取得
        Call gobjCommDB.pfcGetSysdate()
        ' Captured once here from the database system date and time fetched just above.
        gintSTART_Date = gobjCommDB.mintSYSDATE         'プログラムの実行開始日付が入っている
        gintSTART_Time = gobjCommDB.mintSYSDATE_Time    'プログラムの実行開始時間が入っている 

        ' Must run before the caller-default block below, because that block reads gintIni会社.
        sbSetIniXmlInfo()   '初期設定（Xmlファイル）情報を設定

        'XMLファイルの読込(Xml画面定義を設定）
        subXml_画面定義_Read()

        ' With no company passed in, the form switches to output mode for the configured company
        ' and turns on flags 1 to Length-2. For example, a 41-element array gets 1 to 39 set,
        ' while 0 and 40 stay False; index 0 staying False keeps print and export enabled.
        If gintInKaisya = 0 Then
            gintInMode = 1                          '0:検索 1:データ出力
            gintInKaisya = gintIni会社              '会社コード
            For i = 1 To gblnIn有効.Length - 2
                gblnIn有効(i) = True
            Next
        End If

        Call SetFrmProperty()

        ' Sets the default range before the boxes display it. fcMakeSQL_Main and fc範囲 fall back to
        ' these values when a box is emptied.
        mintCD_From = 0
        mintCD_To = 99999

        lblinPnl1_1.Visible = True
        lblinPnl1_1.Text = "コード"
        lblinPnl1_F.Text = ""
        lblinPnl1_T.Text = ""
        lblinPnl1_mark.Visible = True
        txtinPnl1_F.Visible = True
        txtinPnl1_F.Text = Format(mintCD_From, "####0")
        ' A five-character limit matches the five digits of the 99999 upper bound.
        txtinPnl1_F.NnsMaxByte = 5
        txtinPnl1_F.MaxLength = 5
        txtinPnl1_T.Visible = True
        txtinPnl1_T.Text = Format(mintCD_To, "####0")
        txtinPnl1_T.NnsMaxByte = 5
        txtinPnl1_T.MaxLength = 5

        ' gdtbTENPO must be filled before subSETcob binds both combos to it.
        Call subGetTENPONM()             '全店舗マスタ呼び出し cmb設定
        Call subSETcob()

        ' The title comes from slot 2's name, which is also the base of the CD header and the CSV
        ' and PDF file names.
        strTitle = Trim((Replace(Replace(mudt項目Data(2).mstrName, "*", ""), ":", "")))
        Me.Text = " "
        If gintInMode = 0 Then
            lblTITLE.Text = strTitle & "マスタ検索（　一覧表示　） (" & gstrVER & ")"
        Else
            lblTITLE.Text = strTitle & "マスタ出力処理 (" & gstrVER & ")"
        End If

        '今ソフトの情報を設定
        gintIni会社 = gobjCommDB.Xml初期設定.Xml会社
        gintIni店舗 = gobjCommDB.Xml初期設定.Xml店舗
        gstrIni名称 = gobjCommDB.Xml初期設定.Xml名称
        gintIni端末 = gobjCommDB.Xml初期設定.Xml端末
        gstrIni端末名称 = gobjCommDB.Xml初期設定.Xml端末名称
        glngIni担当者 = gobjCommDB.Xml初期設定.Xml担当者
        gintIni複数起動 = gobjCommDB.Xml初期設定.Xml複数起動
        gstrIniオラクル = gobjCommDB.Xml初期設定.Xmlオラクル
        gstrIniCSV_READ_PATH = gobjCommDB.Xml初期設定.XmlCSV_READ_PATH
        gstrIniCSV_READ_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_READ_PATHLast
        gintIniCSV_READ_Last = gobjCommDB.Xml初期設定.XmlCSV_READ_Last
        gstrIniCSV_WRITE_PATH = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATH
        gstrIniCSV_WRITE_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast
        gintIniCSV_WRITE_Last = gobjCommDB.Xml初期設定.XmlCSV_WRITE_Last
        gstrIniEXCEL_PATH = gobjCommDB.Xml初期設定.XmlEXCEL_PATH
        gstrIniPDF_PATH = gobjCommDB.Xml初期設定.XmlPDF_PATH
        gstrIniLOG_PATH = gobjCommDB.Xml初期設定.XmlLOG_PATH
        gstrIniLOG = gobjCommDB.Xml初期設定.XmlLOG
        gintIni端末Level = gobjCommDB.Xml初期設定.Xml端末Level
        gintIni担当Level = gobjCommDB.Xml初期設定.Xml担当Level
        gintIniメンテMode = gobjCommDB.Xml初期設定.XmlメンテMode
        gblnIni実行chk = gobjCommDB.Xml初期設定.Xml実行チェック
        gintIniSuperPassWord = gobjCommDB.Xml初期設定.XmlSuperPassWord
        gintIniPrintNo = gobjCommDB.Xml初期設定.XmlPrintNo
        gintIni検索 = gobjCommDB.Xml初期設定.Xml検索


        ' Starts with the grid hidden and the cancel and select keys off. The print and export
        ' keys follow mbln有効(0).
        Call subChangeState(0)

    End Sub
    ''' <summary>
    ''' Init_FuncPanel resets the key flags to the panel's defaults, replacing what Load set. The
    ''' first query then calls subChangeState(1) when rows come back.
    ''' </summary>
    Private Sub mfrm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        Call Init_FuncPanel()
        Call CntFP.cntsubFP_Disp(1)
        Dim strSQL As String
        strSQL = fcMakeSQL_Main()

        ' The first query uses only the company and code range; the search box is not applied
        ' until F11.
        strSQL = strSQL & " ORDER BY CD  "

        ' Added here rather than in New, once for each time Shown runs.
        AddHandler txtinPnl1_T.MouseClick, AddressOf subTextBox_MouseClick
        AddHandler txtinPnl1_F.MouseClick, AddressOf subTextBox_MouseClick
        ' AndAlso checks the row count only after a successful query. On zero rows fcGet_Exec has
        ' already shown its message, so only the focus move remains.
        If fcGet_Exec(strSQL) = True AndAlso 0 < gDBTable.Rows.Count Then
            Call subChangeState(1)
            dgvBody.Select()
        Else
            NnsTxtSearch.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The settings written back here are the operator, their level and the last CSV write path
    ''' (updated by a successful CSV export). psb共通終了 then runs, and the shared objects are released
    ''' only when this form's own connection is still Closed.
    ''' </summary>
    Private Sub mFrmTENPO_OUT_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        '終了処理を実行する 
        gobjCommDB.Xml初期設定.Xml担当者 = Format(glngIni担当者, "00000")
        gobjCommDB.Xml初期設定.Xml担当Level = Format(gintIni担当Level, "0")
        gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast = gstrIniCSV_WRITE_PATHLast       'Withen読込みPathを保存する

        gobjCommDB.psb共通終了()
        If mcnnMate.State = ConnectionState.Closed Then
            gobjCommDB.mcnnMate.Close()
            gobjCommDB = Nothing
            gobjTenpo = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Copies the enabled flags to the panel and redraws it in display mode 1. Every change to
    ''' mblnFkeyUse needs this call before it shows.
    ''' </summary>
    Private Sub subFkey_Function()

        CntFP.mcntFPintF_FUNC = mblnFkeyUse
        Call CntFP.cntsubFP_Disp(1)

    End Sub

    Private Sub mfrm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Keys.F1 to Keys.F24 are consecutive values, so F1 maps to 1 and F11 maps to 11 (F検索).
        If (e.KeyCode >= System.Windows.Forms.Keys.F1) And (e.KeyCode <= System.Windows.Forms.Keys.F24) Then
            CntFP.cntFkey_Down_Chk(e.KeyCode - System.Windows.Forms.Keys.F1 + 1)
        End If
    End Sub

    ''' <summary>
    ''' The progress count (mode 6) and the message line (mode 5) are cleared before any action, so
    ''' each key starts from a blank status.
    ''' </summary>
    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down
        Dim intRtn As Integer

        ' Stored in gcntFP so the print dialog can reach the panel.
        gcntFP = CntFP                    'プリントに引き渡しのため 

        CntFP.mcntFPintPbar(1) = 0
        Call CntFP.cntsubFP_Disp(6)
        CntFP.mcntFPstrMsg = ""
        Call CntFP.cntsubFP_Disp(5)

        Select Case e
            Case F終了   'F1:終了処理
                gblnOutFlag = False
                Call Me.Close()
            Case F中止
                Call subProc_Cancel()
            Case F印刷
                ' gintPrintType tells the print dialog what to do: 1 for F5 display, 2 for F6
                ' immediate print, and 3 for PDF once a file has been chosen.
                gintPrintType = 1
                mFrmRptPrint.ShowDialog()
                mFrmRptPrint = Nothing
            Case F即印刷
                gintPrintType = 2
                mFrmRptPrint.ShowDialog()
                mFrmRptPrint = Nothing
            Case FＰＤＦ
                ' fcPDFFile_Out returns the status of the common file dialog, and any status other
                ' than CSV_WRITE_OK has already been reported to the user.
                intRtn = fcPDFFile_Out()
                ' The PDF is produced only after the save dialog succeeds.
                If intRtn = CSV_WRITE_OK Then
                    gintPrintType = 3
                    mFrmRptPrint.ShowDialog()
                    mFrmRptPrint = Nothing
                End If
            Case FＣＳＶ
                Call sbＣＳＶ書出処理()
            Case F検索
                Call sbSearch_Syori()
            Case F選択
                Call sbOutData_Set()

        End Select
    End Sub
    ''' <summary>
    ''' Fills gobjCommDB's write properties and then lets pfcCSV_Write_Main run the save-file step.
    ''' The status it leaves in mintCSV_Write_Status is both reported and returned.
    ''' </summary>
    Private Function fcPDFFile_Out() As Integer
        Dim intRtn As Integer
        Dim strTITLE As String
        '共通項目の設定 ----------------------------------------------------------
        strTITLE = Trim((Replace(Replace(mudt項目Data(2).mstrName, "*", ""), ":", "")))
        With gobjCommDB
            .mstrCSV_Write_Title = strTITLE + "マスターＰＤＦ書出し"
            ' The default name is the cleaned slot 2 name plus a fixed suffix; for "店舗" it becomes
            ' "店舗MF(TENPO).PDF".
            .mstrCSV_Write_Name = strTITLE & "MF(TENPO).PDF"
            ' PDFs start in the configured PDF folder, unlike CSV, which can reuse the last folder
            ' written.
            .mstrCSV_Write_Path = gstrIniPDF_PATH
            .mstrCSV_Write_Filter = "PDFファイル(*.pdf)|*.PDF"
            .mstrCSV_Write_Filter_Chk = ".PDF"
        End With
        '共通項目の設定 ----------------------------------------------------------
        '共通処理コール ----------------------------------------------------------
        Call gobjCommDB.pfcCSV_Write_Main()
        intRtn = gobjCommDB.mintCSV_Write_Status
        Select Case intRtn
            Case CSV_WRITE_OK
                CntFP.mcntFPstrMsg = "ＰＤＦ書出し終了しました。"
                CntFP.cntsubFP_Disp(5)
            Case CSV_WRITE_CANCEL
                MsgBox("ＰＤＦ書込み　キャンセル　されました。 ", MsgBoxStyle.OkOnly, "キャンセル")
            Case CSV_WRITE_NO
                MsgBox("ＰＤＦ書込み　ＰＤＦではありません。 ", MsgBoxStyle.OkOnly, "キャンセル")
            Case Else
                MsgBox("ＰＤＦ書込み　エラーが検出されました。 ", MsgBoxStyle.OkOnly, "キャンセル")
        End Select
        fcPDFFile_Out = intRtn

    End Function

    ''' <summary>
    ''' Runs the same search as F11.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call sbSearch_Syori()
    End Sub

    ''' <summary>
    ''' Closes with gblnOutFlag False, the same as F1.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gblnOutFlag = False
        Call Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call subProc_Cancel()
    End Sub

    ''' <summary>
    ''' Builds SELECT, FROM and WHERE without ORDER BY; each caller appends its own search filter
    ''' and sort.
    ''' </summary>
    Private Function fcMakeSQL_Main() As String
        '項目の抽出  非連番対応　2017/02/17
        Dim strSQL_H As String = ""
        Dim intKARA As Integer, intMADE As Integer

        ' Same array reference as gblnIn有効, so the flags a caller set are the ones applied here.
        mbln有効 = gblnIn有効
        ' An empty box stands for its starting bound; non-numeric text throws. The values enter the
        ' SQL as integers, so no quoting is needed.
        intKARA = IIf(txtinPnl1_F.Text = "", mintCD_From, txtinPnl1_F.Text)
        ' Because the fallbacks are 0 and 99999, an empty From box searches from 0 and an empty To
        ' box searches up to 99999.
        intMADE = IIf(txtinPnl1_T.Text = "", mintCD_To, txtinPnl1_T.Text)

        ' Every column after CD starts with a comma, so index 2 must be True for the SELECT list
        ' to be valid.
        strSQL_H = strSQL_H & "SELECT "
        If mbln有効(2) Then strSQL_H = strSQL_H & " CD AS CD "

        ' NVL returns ' ' for empty text columns and 0 for empty numeric ones, so the grid and CSV
        ' get a blank or zero instead of a null.
        If mbln有効(3) Then strSQL_H = strSQL_H & "," & "NVL(NM, ' ') AS NM "
        If mbln有効(4) Then strSQL_H = strSQL_H & "," & "NVL(KANA, ' ') AS KANA "
        If mbln有効(5) Then strSQL_H = strSQL_H & "," & "NVL(ZIPCD, ' ') AS ZIPCD "
        If mbln有効(6) Then strSQL_H = strSQL_H & "," & "NVL(ADDR1, ' ') AS ADDR1 "
        If mbln有効(7) Then strSQL_H = strSQL_H & "," & "NVL(ADDR2, ' ') AS ADDR2 "
        If mbln有効(8) Then strSQL_H = strSQL_H & "," & "NVL(TEL, ' ') AS TEL "
        If mbln有効(9) Then strSQL_H = strSQL_H & "," & "NVL(FAX, ' ') AS FAX "
        If mbln有効(10) Then strSQL_H = strSQL_H & "," & "NVL(GRUP, 0) AS GRUP "
        If mbln有効(11) Then strSQL_H = strSQL_H & "," & "NVL(GYOUTAICD, 0) AS GYOUTAICD "
        If mbln有効(12) Then strSQL_H = strSQL_H & "," & "NVL(BUKACD, 0) AS BUKACD"
        If mbln有効(13) Then strSQL_H = strSQL_H & "," & "NVL(URI_MEMSEKI, 0) AS URI_MEMSEKI "
        If mbln有効(14) Then strSQL_H = strSQL_H & "," & "NVL(NSUU, 0) AS NSUU "
        '' 2016/01/22
        If mbln有効(15) Then strSQL_H = strSQL_H & "," & "NVL(NEXT_TANA_DATE, 0) AS NEXT_TANA_DATE "
        If mbln有効(16) Then strSQL_H = strSQL_H & "," & "NVL(TANA_DATE, 0) AS TANA_DATE "
        If mbln有効(17) Then strSQL_H = strSQL_H & "," & "NVL(ZEN_TANA_DATE, 0) AS ZEN_TANA_DATE "
        If mbln有効(18) Then strSQL_H = strSQL_H & "," & "NVL(FBANK    ,' ' ) AS FBANK "
        If mbln有効(19) Then strSQL_H = strSQL_H & "," & "NVL(FSTEN    ,' ' ) AS FSTEN "
        If mbln有効(20) Then strSQL_H = strSQL_H & "," & "NVL(KKUBN    ,0   ) AS KKUBN "
        If mbln有効(21) Then strSQL_H = strSQL_H & "," & "NVL(FKOZA    ,0   ) AS FKOZA "
        If mbln有効(22) Then strSQL_H = strSQL_H & "," & "NVL(FNAME    ,' ' ) AS FNAME "
        If mbln有効(23) Then strSQL_H = strSQL_H & "," & "NVL(FBANKCD    ,0 ) AS FBANKCD "
        If mbln有効(24) Then strSQL_H = strSQL_H & "," & "NVL(FSTENCD    ,0 ) AS FSTENCD "
        ' The three Kana columns come before FCODE, matching the CSV heading order.
        ' fcCSV_Write_Item writes columns 0 to 26 by position, so this order is the CSV column
        ' order.
        If mbln有効(26) Then strSQL_H = strSQL_H & "," & "NVL(FNAMEKANA , ' ') AS FNAMEKANA "
        If mbln有効(27) Then strSQL_H = strSQL_H & "," & "NVL(FBANKKANA , ' ') AS FBANKKANA "
        If mbln有効(28) Then strSQL_H = strSQL_H & "," & "NVL(FSTENKANA , ' ') AS FSTENKANA "
        If mbln有効(25) Then strSQL_H = strSQL_H & "," & "NVL(FCODE    ,0 ) AS FCODE "
        If mbln有効(36) Then strSQL_H = strSQL_H & "," & "NVL(ZAIMU_CD1    ,0 ) AS ZAIMU_CD1 "
        If mbln有効(37) Then strSQL_H = strSQL_H & "," & "NVL(ZAIMU_CD2    ,0 ) AS ZAIMU_CD2 "
        If mbln有効(38) Then strSQL_H = strSQL_H & "," & "NVL(ZAIMU_CD3    ,0 ) AS ZAIMU_CD3 "
        strSQL_H = strSQL_H & " FROM TENPO"
        ' The company is an Integer converted with ToString, so no quoting is needed.
        strSQL_H = strSQL_H + " WHERE KAISYA = " + gintInKaisya.ToString
        ' With From 10 and To 200 this appends " AND CD  BETWEEN  10 AND 200". BETWEEN includes
        ' both ends.
        strSQL_H = strSQL_H & " AND CD  BETWEEN  " + intKARA.ToString + " AND " + intMADE.ToString

        Return strSQL_H
    End Function
    ''' <summary>
    ''' Rebuilds the whole query on every search, so range-box and flag changes take effect straight
    ''' away.
    ''' </summary>
    Private Sub sbSearch_Syori()
        Dim strSQL As String = ""
        Dim strSQL_D As String = ""
        Dim strSQL_W As String = ""


        mbln有効 = gblnIn有効
        strSQL_D = fcMakeSQL_Main()

        ' An empty search box gives a range-only search; any text adds a code or name LIKE filter.
        If NnsTxtSearch.Text.Length = 0 Then
            strSQL = strSQL_D + " ORDER BY CD "
        Else
            strSQL_W = fcMakeSQL_WhereAdd()
            strSQL = strSQL_D + " " + strSQL_W + " ORDER BY CD "
        End If

        ' On success the grid gets focus with its first cell selected, so Enter or F12 picks the
        ' first row at once.
        If fcGet_Exec(strSQL) = True AndAlso 0 < gDBTable.Rows.Count Then
            Call subChangeState(1)
            dgvBody.Select()
            dgvBody.Rows(0).Cells(0).Selected = True
        End If
    End Sub
    '20130811 名称検索入力途中でコード検索に切替するとエラー
    Private Sub NnsTxtSearch_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NnsTxtSearch.Validated
        ' In numeric mode a value of zero or less is cleared, so it is never sent as a code
        ' filter. Non-numeric text in that mode makes CInt throw.
        If 0 < Trim(NnsTxtSearch.Text).Length Then
            If NnsTxtSearch.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUM_MODE Then
                If CInt(RTrim(NnsTxtSearch.Text)) <= 0 Then
                    NnsTxtSearch.Text = ""
                End If
            End If
        End If
    End Sub

    Private Sub rdbCd_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbCd.CheckedChanged
        Call pnlCd_Kana_Ctrl()
        NnsTxtSearch.Focus()
    End Sub

    Private Sub rdbNm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbNm.CheckedChanged
        Call pnlCd_Kana_Ctrl()
        NnsTxtSearch.Focus()
    End Sub

    ''' <summary>
    ''' Switching search type clears the box. Code search takes digits only, at most 5 characters,
    ''' and defaults to partial match. Name search uses the Hiragana IME, allows 20 characters or
    ''' bytes, and defaults to front match.
    ''' </summary>
    Private Sub pnlCd_Kana_Ctrl()
        mintSearchMode = 0
        If rdbCd.Checked = True Then
            rdbFront.Checked = False
            rdbPart.Visible = True
            rdbPart.Checked = True
            With NnsTxtSearch
                .Text = ""
                .ImeMode = Windows.Forms.ImeMode.Disable
                .NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUM_MODE
                .MaxLength = 5
            End With
        Else
            rdbFront.Checked = True
            rdbPart.Checked = False
            rdbPart.Visible = True
            With NnsTxtSearch
                .Text = ""
                .ImeMode = Windows.Forms.ImeMode.Hiragana
                .NnsMode = NnsTextBox.NnsTextBox.USE_MODE.LEFT_MODE
                .NnsFormat = ""
                .MaxLength = 20
                .NnsMaxByte = 20
            End With
        End If
    End Sub

    ''' <summary>
    ''' Mode 0 hides the grid and disables cancel and select. Any other mode shows the grid, enables
    ''' cancel, and enables select only in mode 0 (search).
    ''' </summary>
    Private Sub subChangeState(ByVal mode As Integer)
        If mode = 0 Then
            dgvBody.Visible = False
            mblnFkeyUse(F中止) = False
            mblnFkeyUse(F選択) = False
            rdbCd.Checked = True
            rdbFront.Checked = True
            NnsTxtSearch.Text = ""
            NnsTxtSearch.Focus()
        Else
            dgvBody.Visible = True
            mblnFkeyUse(F中止) = True
            If gintInMode = 0 Then
                mblnFkeyUse(F選択) = True
            End If
        End If
        ' The print and export keys depend only on mbln有効(0), not on the mode or the row count.
        If Not mbln有効(0) Then
            mblnFkeyUse(F印刷) = True
            mblnFkeyUse(F即印刷) = True
            mblnFkeyUse(FＰＤＦ) = True
            mblnFkeyUse(FＣＳＶ) = True
        Else
            mblnFkeyUse(F印刷) = False
            mblnFkeyUse(F即印刷) = False
            mblnFkeyUse(FＰＤＦ) = False
            mblnFkeyUse(FＣＳＶ) = False
        End If
        subFkey_Function()
    End Sub
    ''' <summary>
    ''' Hides the results and disables select but leaves F3 enabled. It also zeroes the progress
    ''' total and clears the message so the panel looks idle.
    ''' </summary>
    Private Sub subProc_Cancel()
        dgvBody.Visible = False
        NnsTxtSearch.Text = ""
        mblnFkeyUse(F選択) = False
        NnsTxtSearch.Focus()
        subFkey_Function()
        CntFP.mcntFPintPbar(0) = 0
        CntFP.cntsubFP_Disp(6)
        CntFP.mcntFPstrMsg = ""
        CntFP.cntsubFP_Disp(5)
    End Sub

    ''' <summary>
    ''' For example, code "12" with partial match gives " AND TO_CHAR(CD) LIKE '%12%'", which
    ''' matches 12, 120 and 312. Name "ｱｲ" with front match gives " AND NM  LIKE  'ｱｲ%'".
    ''' </summary>
    Private Function fcMakeSQL_WhereAdd() As String
        Dim strSQL As String = ""

        mintSearchMode = 0
        mstrSearch1 = ""
        mstrSearch2 = ""

        If rdbCd.Checked = True Then            'コード検索
            mintSearchMode = 1
            mstrSearch1 = Trim(NnsTxtSearch.Text)
        Else                            'カナ検索
            mintSearchMode = 2
            mstrSearch2 = Trim(NnsTxtSearch.Text)
        End If
        ' The wildcard is added to both strings, but only the one for the current mode goes into
        ' the SQL.
        If rdbFront.Checked = True Then                         '前方一致
            mstrSearch1 = mstrSearch1 & "%"
            mstrSearch2 = mstrSearch2 & "%"
        Else                                         '部分一致
            mstrSearch1 = "%" & mstrSearch1 & "%"
            mstrSearch2 = "%" & mstrSearch2 & "%"
        End If
        If mintSearchMode = 1 Then
            ' Single quotes are doubled so the text stays inside the SQL literal; CD goes through
            ' TO_CHAR so LIKE can match digits.
            strSQL = " AND TO_CHAR(CD) LIKE '" & Replace(mstrSearch1, "'", "''") & "'   "
        Else
            strSQL = " AND NM  LIKE  '" & Replace(mstrSearch2, "'", "''") & "' "
        End If
        fcMakeSQL_WhereAdd = strSQL
    End Function

    ''' <summary>
    ''' The grid is hidden while the query runs, and column visibility is set first so hidden
    ''' columns never flash. Rows go into the shared gDBTable. Zero rows or declining the
    ''' large-result prompt returns False.
    ''' </summary>
    Private Function fcGet_Exec(ByVal strSQL As String) As Boolean
        Dim intRtn As Integer
        Dim decRecNum As Decimal = 0
        Dim strMsg As String = ""

        fcGet_Exec = False

        Me.Refresh()
        dgvBody.Visible = False

        '選択された項目のみ表示する 
        sbSetColum有効(mbln有効)

        ' On a query failure the method returns at once, leaving the grid hidden and the key flags
        ' unchanged.
        fcGet_Exec = gobjTenpo.pfcSQL_DataTable_EXEC(strSQL, gDBTable)
        If fcGet_Exec = False Then Return False

        decRecNum = gDBTable.Rows.Count

        ' With no rows, select is disabled, the user is told, and focus returns to the search box.
        If decRecNum = 0 Then
            mblnFkeyUse(F選択) = False
            Call MsgBox("対象データは見つかりませんでした")
            NnsTxtSearch.Focus()
            Return False
        End If
        If gintInMode = 0 Then
            mblnFkeyUse(F選択) = True
        End If
        ' Over 1000 rows asks first; for 1500 rows the prompt shows "0001500". Any answer other
        ' than Yes cancels through subProc_Cancel.
        If decRecNum > 1000 Then
            strMsg = "対象データが多すぎます。" & vbCrLf & vbCrLf & "抽出データ数は  : " & _
                       Format(decRecNum, "0000000") & vbCrLf & "このまま表示しますか？？  "
            intRtn = MsgBox(strMsg, MsgBoxStyle.YesNo, "！！警告！！")
            If intRtn <> vbYes Then
                Call subProc_Cancel()
                Return False
            End If
        End If
        ' Up to 10 rows use a narrower grid, and larger results use the normal width.
        If decRecNum <= 10 Then
            dgvBody.Width = 760   '単品表示は際に”セル幅可変”列部に白帯が生じる     2013/03/25
        Else
            dgvBody.Width = 780  '通常
        End If
        ' The grid is bound to gDBTable itself, so any later change to that table shows in the
        ' grid.
        dgvBody.DataSource = gDBTable

        subFkey_Function()
        ' Only the success path reaches here, so the function returns True.
        Return fcGet_Exec
    End Function

    ''' <summary>
    ''' CD, NM and KANA are not changed here and keep their designer visibility. The ZAIMU columns
    ''' are hidden whenever their slot's mintLevel is 0, whatever the flag says.
    ''' </summary>
    Private Sub sbSetColum有効(ByVal bln有効() As Boolean)

        dgvBody.Columns("ZIPCD").Visible = bln有効(5)
        dgvBody.Columns("ADDR1").Visible = bln有効(6)
        dgvBody.Columns("ADDR2").Visible = bln有効(7)
        dgvBody.Columns("TEL").Visible = bln有効(8)
        dgvBody.Columns("FAX").Visible = bln有効(9)
        dgvBody.Columns("GRUP").Visible = bln有効(10)
        dgvBody.Columns("GYOUTAICD").Visible = bln有効(11)
        dgvBody.Columns("BUKACD").Visible = bln有効(12)
        dgvBody.Columns("URI_MEMSEKI").Visible = bln有効(13)
        dgvBody.Columns("NSUU").Visible = bln有効(14)
        dgvBody.Columns("TANA_DATE").Visible = bln有効(16)
        dgvBody.Columns("ZEN_TANA_DATE").Visible = bln有効(17)
        dgvBody.Columns("NEXT_TANA_DATE").Visible = bln有効(15)
        dgvBody.Columns("FBANK").Visible = bln有効(18)
        dgvBody.Columns("FSTEN").Visible = bln有効(19)
        dgvBody.Columns("KKUBN").Visible = bln有効(20)
        dgvBody.Columns("FKOZA").Visible = bln有効(21)
        dgvBody.Columns("FNAME").Visible = bln有効(22)
        dgvBody.Columns("FBANKCD").Visible = bln有効(23)
        dgvBody.Columns("FSTENCD").Visible = bln有効(24)
        dgvBody.Columns("FCODE").Visible = bln有効(25)
        dgvBody.Columns("FNAMEKANA").Visible = bln有効(26)
        dgvBody.Columns("FBANKKANA").Visible = bln有効(27)
        dgvBody.Columns("FSTENKANA").Visible = bln有効(28)
        dgvBody.Columns("ZAIMUCD1").Visible = bln有効(36)
        dgvBody.Columns("ZAIMUCD2").Visible = bln有効(37)
        dgvBody.Columns("ZAIMUCD3").Visible = bln有効(38)

        If mudt項目Data(36).mintLevel = 0 Then dgvBody.Columns("ZAIMUCD1").Visible = False
        If mudt項目Data(37).mintLevel = 0 Then dgvBody.Columns("ZAIMUCD2").Visible = False
        If mudt項目Data(38).mintLevel = 0 Then dgvBody.Columns("ZAIMUCD3").Visible = False
    End Sub

    ''' <summary>
    ''' A double-click, Enter in the grid, F12 and the select button all go through sbOutData_Set.
    ''' </summary>
    Private Sub dgvbody_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBody.CellDoubleClick
        Call sbOutData_Set()
    End Sub
    Private Sub dgvbody_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvBody.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            Call sbOutData_Set()
        End If
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call sbOutData_Set()
    End Sub
    ''' <summary>
    ''' Takes CD and NM from the grid's current row. In search mode the form then closes so the
    ''' caller can read the result; in output mode the values are set and the form stays open.
    ''' </summary>
    Private Sub sbOutData_Set()
        gblnOutFlag = True
        gintOutCD = CInt(dgvBody.CurrentRow.Cells("CD").Value)
        gstrOutNM = dgvBody.CurrentRow.Cells("NM").Value.ToString
        If gintInMode = 0 Then
            Call Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The common dialog step runs first. Only on CSV_WRITE_OK are the heading, title row and data
    ''' rows written, in that order, and every other status gets its own message.
    ''' </summary>
    Private Sub sbＣＳＶ書出処理()
        Dim intRet As Integer
        Dim strTITLE As String
        '共通項目の設定 ----------------------------------------------------------
        strTITLE = Trim((Replace(Replace(mudt項目Data(2).mstrName, "*", ""), ":", "")))           'タイトルの設定
        gobjCommDB.mstrCSV_Write_Title = strTITLE + "マスタＣＳＶ書出し"           'タイトルの設定
        '------------------------------------------------------------------------------------------------------
        If gintIniCSV_WRITE_Last = 1 Then
            gobjCommDB.mstrCSV_Write_Path = gstrIniCSV_WRITE_PATHLast
        Else
            gobjCommDB.mstrCSV_Write_Path = gstrIniCSV_WRITE_PATH
        End If
        gobjCommDB.mstrCSV_Write_Name = strTITLE + "MF(TENPO).csv"
        gobjCommDB.mstrCSV_Write_Filter = "CSVファイル(*.csv)|*.CSV"        'Filterの設定
        gobjCommDB.mstrCSV_Write_Filter_Chk = ".CSV"        'Filterの設定
        '------------------------------------------------------------------------------------------------------
        gobjCommDB.pfcCSV_Write_Main()
        intRet = gobjCommDB.mintCSV_Write_Status
        '------------------------------------------------------------------------------------------------------
        ''ステータスコード
        '''CSV_WRITE_OK     =0   '正常 
        '''CSV_WRITE_CANCEL =1   'キャンセル 
        '''CSV_WRITE_NO     =2   'CSVファイルでない 
        If intRet = CSV_WRITE_OK Then
            ' The progress message is shown before writing starts, because rows are written one
            ' call at a time.
            CntFP.mcntFPstrMsg = "ＣＳＶ書出し中です。"
            CntFP.cntsubFP_Disp(5)
            If fcCSV_Write_Head() = True Then                   '見出し書き込み
                If fcCSV_Write_Item() = True Then
                    CntFP.mcntFPstrMsg = "ＣＳＶ書出し終了しました。"
                    CntFP.cntsubFP_Disp(5)
                    ' The folder is remembered only after every row is written; FormClosed saves
                    ' it to the settings.
                    gstrIniCSV_WRITE_PATHLast = gobjCommDB.mstrCSV_Write_Path   'Withen読込みPathを保存する
                End If
            End If
        ElseIf intRet = CSV_WRITE_CANCEL Then
            MsgBox("ＣＳＶ書込み　キャンセル　されました。 ", MsgBoxStyle.OkOnly, "キャンセル")
        ElseIf intRet = CSV_WRITE_NO Then
            MsgBox("ＣＳＶ書込み　ＣＳＶではありません。 ", MsgBoxStyle.OkOnly, "キャンセル")
        Else
            MsgBox("ＣＳＶ書込み　エラーが検出されました。 ", MsgBoxStyle.OkOnly, "キャンセル")
        End If
    End Sub

    ''' <summary>
    ''' Writes the heading line with mode 0 and then the column titles. Either failure returns
    ''' False, so no data rows follow.
    ''' </summary>
    Private Function fcCSV_Write_Head() As Boolean
        Dim strWork As String
        '見出しの設定
        Dim strTITLE As String
        strTITLE = Trim((Replace(Replace(mudt項目Data(2).mstrName, "*", ""), ":", "")))           'タイトルの設定
        ' For example, "店舗" gives "店舗マスタ(TENPO)" followed by CRLF.
        strWork = strTITLE + "マスタ(TENPO)" + vbCrLf
        '------------------------------------------------------------------------------------------------------
        If gobjCommDB.pfcCSV_Write_Item(gstrPGMID, 0, strWork) = True Then
            If fcCSV_Write_Title() = True Then                   '見出し書き込み
                fcCSV_Write_Head = True
            Else
                fcCSV_Write_Head = False
            End If
        Else
            MsgBox("ＣＳＶ書込みでエラーが発生しました")
            fcCSV_Write_Head = False
        End If
    End Function

    ''' <summary>
    ''' Column titles follow the SELECT order: slots 2 to 24, then 26, 27, 28 and 25. Each value
    ''' ends with a comma, so the line ends with a comma too.
    ''' </summary>
    Private Function fcCSV_Write_Title() As Boolean
        Dim strWork As String
        strWork = ""
        '項目ヘッド
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(2).mstrName, "*", ""), ":", ""))) + "ｺｰﾄﾞ" & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(3).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(4).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(5).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(6).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(7).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(8).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(9).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(10).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(11).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(12).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(13).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(14).mstrName, "*", ""), ":", ""))) & ","
        '　　2016/01/22
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(15).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(16).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(17).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(18).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(19).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(20).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(21).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(22).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(23).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(24).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(26).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(27).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(28).mstrName, "*", ""), ":", ""))) & ","
        strWork = strWork & Trim((Replace(Replace(mudt項目Data(25).mstrName, "*", ""), ":", ""))) & ","
        ' mintLevel is an Integer used as a Boolean here, so any non-zero level adds the ZAIMU
        ' heading. This keeps the titles in step with the data rows.
        If mudt項目Data(36).mintLevel Then
            strWork = strWork & Trim((Replace(Replace(mudt項目Data(36).mstrName, "*", ""), ":", ""))) & ","
        End If
        If mudt項目Data(37).mintLevel Then
            strWork = strWork & Trim((Replace(Replace(mudt項目Data(37).mstrName, "*", ""), ":", ""))) & ","
        End If
        If mudt項目Data(38).mintLevel Then
            strWork = strWork & Trim((Replace(Replace(mudt項目Data(38).mstrName, "*", ""), ":", ""))) & ","
        End If
        '------------------------------------------------------------------------------------------------------
        If gobjCommDB.pfcCSV_Write_Item(gstrPGMID, 1, strWork) = True Then
            fcCSV_Write_Title = True
        Else
            MsgBox("ＣＳＶ書込みでエラーが発生しました")
            fcCSV_Write_Title = False
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Writes the first 27 columns by position and then each ZAIMU column by name when its level is
    ''' non-zero. This needs items 2 to 28 selected, and each ZAIMU column with a non-zero level
    ''' selected too, or a lookup throws.
    ''' </summary>
    Private Function fcCSV_Write_Item() As Boolean
        Dim strWork As String
        Dim int項目数 As Integer        'フィールド数の取得
        int項目数 = gDBTable.Columns.Count
        Dim int項目 As Integer
        Dim int件数 As Integer = 0
        ' Progress index 0 holds the total row count and index 1 the rows written, redrawn with
        ' mode 6 after each row.
        CntFP.mcntFPintPbar(0) = gDBTable.Rows.Count
        CntFP.mcntFPintPbar(1) = int件数
        fcCSV_Write_Item = True
        For Each row As DataRow In gDBTable.Rows
            int件数 = int件数 + 1
            CntFP.mcntFPintPbar(1) = int件数 '件数の更新
            Call CntFP.cntsubFP_Disp(6)
            '----------------------------------------------------------------------------------------------------------
            strWork = ""
            ' Positions 0 to 26 are CD through FCODE in fcMakeSQL_Main's SELECT order.
            For int項目 = 0 To 26
                strWork = strWork & row(int項目).ToString & ","
            Next int項目
            If mudt項目Data(36).mintLevel Then
                strWork = strWork & row("ZAIMU_CD1").ToString & ","
            End If
            If mudt項目Data(37).mintLevel Then
                strWork = strWork & row("ZAIMU_CD2").ToString & ","
            End If
            If mudt項目Data(38).mintLevel Then
                strWork = strWork & row("ZAIMU_CD3").ToString & ","
            End If
            '------------------------------------------------------------------------------------------------------
            If gobjCommDB.pfcCSV_Write_Item(gstrPGMID, 1, strWork) = True Then
            Else
                ' Writing stops at the first failed row and returns False, so the last folder is
                ' not remembered.
                MsgBox("ＣＳＶ書込みでエラーが発生しました")
                fcCSV_Write_Item = False
                Exit For
            End If
        Next

    End Function

    Private Sub dgvBody_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBody.CellContentClick

    End Sub
    ''' <summary>
    ''' The CD key and CDNM column are created only on the first call, because gdtbTENPO is shared
    ''' and keeps its schema. The combo handlers also read an NM column, which this method does not
    ''' create.
    ''' </summary>
    Private Sub subGetTENPONM()
        Dim dgcols(0) As DataColumn

        ' Adding the columns again would throw on duplicate names, so an existing schema is
        ' reused.
        If gdtbTENPO.Columns.Count = 0 Then
            dgcols(0) = gdtbTENPO.Columns.Add("CD", GetType(String))
            gdtbTENPO.PrimaryKey = dgcols
            gdtbTENPO.Columns.Add("CDNM", GetType(String))
        End If

        With gobjTenpo
            .mintKAISYA = gintIni会社
            ' The lookup list comes from the configured company (gintIni会社), not from
            ' gintInKaisya.
            .fncSQL_DataTable_DataGridIndex_Get(gdtbTENPO)
        End With

    End Sub
    ''' <summary>
    ''' Both range combos list gdtbTENPO and show CDNM.
    ''' </summary>
    Public Sub subSETcob()

        cboinPnl1_F.DataSource = gdtbTENPO
        cboinPnl1_T.DataSource = gdtbTENPO

        cboinPnl1_F.DisplayMember = "CDNM"
        cboinPnl1_T.DisplayMember = "CDNM"
    End Sub

    Private Sub cboinPnl1_F_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboinPnl1_F.SelectionChangeCommitted
        ' SelectedIndex is used as a row index into gdtbTENPO, which relies on the combo listing
        ' rows in table order.
        With gdtbTENPO.Rows(cboinPnl1_F.SelectedIndex)
            txtinPnl1_F.Text = CStr(.Item("CD"))
            lblinPnl1_F.Text = .Item("NM").ToString
            txtinPnl1_T.Focus()
        End With
    End Sub
    ''' <summary>
    ''' The combo is widened leftwards to start at the text box while its right edge stays put. For
    ''' example, Left 300 and width 20 with the box at Left 200 gives Left 200 and width 120.
    ''' </summary>
    Private Sub cboinPnl1_F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboinPnl1_F.DropDown
        With cboinPnl1_F
            intSaveLeft = .Left
            intSaveSize = .Width
            .SetBounds(txtinPnl1_F.Left, .Top, intSaveLeft - txtinPnl1_F.Left + .Size.Width, .Height)
            .MaxDropDownItems = 10
        End With
    End Sub
    ''' <summary>
    ''' Restores the saved bounds and moves focus to the control after the From box.
    ''' </summary>
    Private Sub cboinPnl1_F_DropDownClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboinPnl1_F.DropDownClosed
        With cboinPnl1_F
            .SetBounds(intSaveLeft, .Top, intSaveSize, .Height)
            .Refresh()
        End With
        Me.SelectNextControl(txtinPnl1_F, True, True, True, True)    '同じコンテナにある対象コントロールの指定されたフォーカスへ
    End Sub

    ''' <summary>
    ''' An empty box is skipped. Otherwise the text is converted to Integer for the lookup, so
    ''' non-numeric text throws.
    ''' </summary>
    Private Sub txtinPnl1_F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtinPnl1_F.LostFocus

        Dim strNM As String = Nothing
        If txtinPnl1_F.Text = "" Then Return
        fncTENPO_GetNM(txtinPnl1_F.Text, strNM)
        Me.lblinPnl1_F.Text = strNM

    End Sub

    Private Sub cboinPnl1_T_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboinPnl1_T.SelectionChangeCommitted

        With gdtbTENPO.Rows(cboinPnl1_T.SelectedIndex)
            txtinPnl1_T.Text = CStr(.Item("CD"))
            lblinPnl1_T.Text = .Item("NM").ToString
        End With
    End Sub

    Private Sub cboinPnl1_T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboinPnl1_T.DropDown
        With Me.cboinPnl1_T
            intSaveLeft = .Left
            intSaveSize = .Width
            .SetBounds(txtinPnl1_T.Left, .Top, intSaveLeft - txtinPnl1_T.Left + .Size.Width, .Height)
            .MaxDropDownItems = 10
        End With
    End Sub

    Private Sub cboinPnl1_T_DropDownClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboinPnl1_T.DropDownClosed
        With Me.cboinPnl1_T
            .SetBounds(intSaveLeft, .Top, intSaveSize, .Height)
            .Refresh()
        End With
        Me.SelectNextControl(txtinPnl1_T, True, True, True, True)
    End Sub

    ''' <summary>
    ''' The name is looked up only when fc範囲 accepts From ≤ To; otherwise the previous label text is
    ''' kept.
    ''' </summary>
    Private Sub txtinPnl1_T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtinPnl1_T.LostFocus

        Dim strNM As String = Nothing
        If txtinPnl1_T.Text = "" Then
            'NNSエラーチェックすり抜けなしの初期値のままであればなにもしない
        Else
            If fc範囲() Then
                fncTENPO_GetNM(txtinPnl1_T.Text, strNM)
                Me.lblinPnl1_T.Text = strNM
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up the name through gobjTenpo for the configured company and hands it back through
    ''' strNM. The callers use only strNM.
    ''' </summary>
    Private Function fncTENPO_GetNM(ByVal intCD As Integer, ByRef strNM As String) As Boolean


        With gobjTenpo
            .mintKAISYA = gintIni会社
            .mintCD = intCD
            .fncTENPO_Check()
            strNM = gobjTenpo.mstrTENPO_Name
        End With

    End Function

    ''' <summary>
    ''' An empty From box counts as mintCD_From. For example, From 500 and To 100 shows message
    ''' 16,16 and returns False, while 100 to 500 returns True.
    ''' </summary>
    Private Function fc範囲() As Boolean
        Dim intCD_F, intCD_T As Integer
        intCD_F = IIf(txtinPnl1_F.Text = "", mintCD_From, txtinPnl1_F.Text)
        intCD_T = txtinPnl1_T.Text
        If intCD_F > intCD_T Then

            If gobjCommDB.FncGET_MSG(16, 16) Then
                MsgBox(gobjCommDB.mstrMsg_1, 0)
                Return False
            End If
        Else
            Return True
        End If

    End Function
    ''' <summary>
    ''' Formの基本プロパティを設定する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetFrmProperty()
        With Me
            ' KeyPreview lets mfrm_KeyDown see the function keys before the focused control does.
            .KeyPreview = True
            .StartPosition = FormStartPosition.CenterScreen
            .MaximizeBox = False
            .MinimizeBox = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.Fixed3D
        End With

        With dgvBody
            .AllowUserToResizeRows = False                        'ユーザーによる行の高さ変更を許可しない
            .RowHeadersWidth = 21                               '行ヘッダの幅(行の高さ調整分として推奨23)
            .RowHeadersVisible = False
            ' Full-row selection means CurrentRow is the row the user sees as picked.
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect   '行選択モード
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
        End With

    End Sub

    Private Sub Init_FuncPanel()
        ' F3 and F12 start disabled until a query returns rows. F1, F5 to F8 and F11 start
        ' enabled.
        Call CntFP.mcntFP_Init()

        CntFP.mcntFPintF_FUNC(0) = True

        CntFP.mcntFPintF_FUNC(F終了) = True
        CntFP.mcntFPstrL_NAME(F終了) = "F1"
        CntFP.mcntFPstrB_NAME(F終了) = "終了"
        CntFP.mcntFPcolBColor(F終了) = Color.LightCoral
        CntFP.mcntFPcolFColor(F終了) = Color.Black

        CntFP.mcntFPintF_FUNC(F中止) = False
        CntFP.mcntFPstrL_NAME(F中止) = "F3"
        CntFP.mcntFPstrB_NAME(F中止) = "中止"
        CntFP.mcntFPcolBColor(F中止) = Color.LightPink
        CntFP.mcntFPcolFColor(F中止) = Color.Red

        CntFP.mcntFPintF_FUNC(F印刷) = True
        CntFP.mcntFPstrL_NAME(F印刷) = "F5"
        CntFP.mcntFPstrB_NAME(F印刷) = "表示"
        CntFP.mcntFPcolBColor(F印刷) = Color.LightGray
        CntFP.mcntFPcolFColor(F印刷) = Color.Black

        CntFP.mcntFPintF_FUNC(F即印刷) = True
        CntFP.mcntFPstrL_NAME(F即印刷) = "F6"
        CntFP.mcntFPstrB_NAME(F即印刷) = "即印字"
        CntFP.mcntFPcolBColor(F即印刷) = Color.LightGray
        CntFP.mcntFPcolFColor(F即印刷) = Color.Black

        CntFP.mcntFPintF_FUNC(FＰＤＦ) = True
        CntFP.mcntFPstrL_NAME(FＰＤＦ) = "F7"
        CntFP.mcntFPstrB_NAME(FＰＤＦ) = "ＰＤＦ"
        CntFP.mcntFPcolBColor(FＰＤＦ) = Color.LightGray
        CntFP.mcntFPcolFColor(FＰＤＦ) = Color.Black

        CntFP.mcntFPintF_FUNC(FＣＳＶ) = True
        CntFP.mcntFPstrL_NAME(FＣＳＶ) = "F8"
        CntFP.mcntFPstrB_NAME(FＣＳＶ) = "ＣＳＶ"
        CntFP.mcntFPcolBColor(FＣＳＶ) = Color.LightGray
        CntFP.mcntFPcolFColor(FＣＳＶ) = Color.Black

        CntFP.mcntFPintF_FUNC(F検索) = True
        CntFP.mcntFPstrL_NAME(F検索) = "F11"
        CntFP.mcntFPstrB_NAME(F検索) = "検索"
        CntFP.mcntFPcolBColor(F検索) = Color.LightGray
        CntFP.mcntFPcolFColor(F検索) = Color.Black

        CntFP.mcntFPintF_FUNC(F選択) = False
        CntFP.mcntFPstrL_NAME(F選択) = "F12"
        CntFP.mcntFPstrB_NAME(F選択) = "選択"
        CntFP.mcntFPcolBColor(F選択) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(F選択) = Color.DarkGreen

        ' The panel's flags become the form's starting key state, which subChangeState and
        ' fcGet_Exec then change.
        mblnFkeyUse = CntFP.mcntFPintF_FUNC
    End Sub

    ''' <summary>
    ''' Copies the initial-settings values into the globals, including XmlTotalPage, which Load's
    ''' later copy leaves out.
    ''' </summary>
    Private Sub sbSetIniXmlInfo()

        gintIni会社 = gobjCommDB.Xml初期設定.Xml会社
        gintIni店舗 = gobjCommDB.Xml初期設定.Xml店舗
        gstrIni名称 = gobjCommDB.Xml初期設定.Xml名称
        gintIni端末 = gobjCommDB.Xml初期設定.Xml端末
        gstrIni端末名称 = gobjCommDB.Xml初期設定.Xml端末名称
        glngIni担当者 = gobjCommDB.Xml初期設定.Xml担当者
        gintIni複数起動 = gobjCommDB.Xml初期設定.Xml複数起動
        gstrIniオラクル = gobjCommDB.Xml初期設定.Xmlオラクル
        gstrIniCSV_READ_PATH = gobjCommDB.Xml初期設定.XmlCSV_READ_PATH
        gstrIniCSV_READ_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_READ_PATHLast
        gintIniCSV_READ_Last = gobjCommDB.Xml初期設定.XmlCSV_READ_Last
        gstrIniCSV_WRITE_PATH = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATH
        gstrIniCSV_WRITE_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast
        gintIniCSV_WRITE_Last = gobjCommDB.Xml初期設定.XmlCSV_WRITE_Last
        gstrIniEXCEL_PATH = gobjCommDB.Xml初期設定.XmlEXCEL_PATH
        gstrIniPDF_PATH = gobjCommDB.Xml初期設定.XmlPDF_PATH
        gstrIniLOG_PATH = gobjCommDB.Xml初期設定.XmlLOG_PATH
        gstrIniLOG = gobjCommDB.Xml初期設定.XmlLOG
        gintIni端末Level = gobjCommDB.Xml初期設定.Xml端末Level
        gintIni担当Level = gobjCommDB.Xml初期設定.Xml担当Level
        gintIniメンテMode = gobjCommDB.Xml初期設定.XmlメンテMode
        gblnIni実行chk = gobjCommDB.Xml初期設定.Xml実行チェック
        gintIniSuperPassWord = gobjCommDB.Xml初期設定.XmlSuperPassWord
        gintIniPrintNo = gobjCommDB.Xml初期設定.XmlPrintNo
        gintIni検索 = gobjCommDB.Xml初期設定.Xml検索
        gintIniTotalPage = gobjCommDB.Xml初期設定.XmlTotalPage


    End Sub


End Class
