''' <summary>
''' Program-wide values that the forms share, and the start.
''' </summary>
Public Module modMain
    ''' <summary>
    ''' Main creates both objects before the form starts, and the tests create them the same way.
    ''' </summary>
    Public gobjCommDB As clsCommDB.mclsCommDB
    Public gobjTenpo As clsTENPO.mclsTENPO
    Public gstrAPL_PATH As String
    Public gstrVER As String
    ''' <summary>
    ''' The program identifier the forms use for this program.
    ''' </summary>
    Public gstrPGMID As String = "FrmTENPOOut"
    Public gintSTART_Date As Integer
    Public gintSTART_Time As Integer
    '最後の検索結果（一覧・印刷・ＣＳＶ）
    Public gDBTable As DataTable
    '店舗コンボ用
    Public gdtbTENPO As New DataTable
    'プリントへの引き渡し
    Public gcntFP As cntFkeyPanel86.cntFkeyPanel86
    ''' <summary>
    ''' Also used as the index into mFrmRptPrint's end messages, where index 0 is an empty message.
    ''' </summary>
    Public gintPrintType As Integer      '1:表示 2:即印字 3:ＰＤＦ

    '初期設定（Xmlファイル）
    Public gintIni会社 As Integer
    Public gintIni店舗 As Integer
    Public gstrIni名称 As String
    Public gintIni端末 As Integer
    Public gstrIni端末名称 As String
    Public glngIni担当者 As Long
    Public gintIni複数起動 As Integer
    Public gstrIniオラクル As String
    Public gstrIniCSV_READ_PATH As String
    Public gstrIniCSV_READ_PATHLast As String
    Public gintIniCSV_READ_Last As Integer
    Public gstrIniCSV_WRITE_PATH As String
    Public gstrIniCSV_WRITE_PATHLast As String
    Public gintIniCSV_WRITE_Last As Integer
    Public gstrIniEXCEL_PATH As String
    Public gstrIniPDF_PATH As String
    Public gstrIniLOG_PATH As String
    Public gstrIniLOG As String
    Public gintIni端末Level As Integer
    Public gintIni担当Level As Integer
    Public gintIniメンテMode As Integer
    Public gblnIni実行chk As Boolean
    Public gintIniSuperPassWord As Integer
    Public gintIniPrintNo As Integer
    Public gintIni検索 As Integer
    Public gintIniTotalPage As Integer

    ''' <summary>
    ''' The shared objects are created before the form so that its loading code can use them.
    ''' </summary>
    Public Sub Main()
        gobjCommDB = New clsCommDB.mclsCommDB
        gobjTenpo = New clsTENPO.mclsTENPO
        ' Blocks until the form closes.
        Application.Run(New mFrmTenpo_OUT)
    End Sub
End Module
