Imports Oracle.DataAccess.Client

Namespace Global.clsCommDB
    ''' <summary>
    ''' 共通処理: settings (INI\初期設定.xml), the database connection, messages, the save dialog
    ''' and the CSV writer.
    ''' </summary>
    Public Class mclsCommDB
        ''ステータスコード
        Public Const CSV_WRITE_OK As Integer = 0        '正常
        ''' <summary>
        ''' These status values are returned by pfcCSV_Write_Main and also kept in
        ''' mintCSV_Write_Status.
        ''' </summary>
        Public Const CSV_WRITE_CANCEL As Integer = 1    'キャンセル
        Public Const CSV_WRITE_NO As Integer = 2        'CSVファイルでない

        '初期設定XML構造
        Structure XmlIni
            ''' <summary>
            ''' XmlSerializer maps each public field to an element of the same name, such as
            ''' &lt;XmlCSV_WRITE_PATHLast&gt;. Every field is a String, so values are kept exactly
            ''' as written in the file.
            ''' </summary>
            Public Xml会社 As String
            Public Xml店舗 As String
            Public Xml名称 As String
            Public Xml端末 As String
            Public Xml端末名称 As String
            Public Xml担当者 As String
            Public Xml複数起動 As String
            Public Xmlオラクル As String
            Public XmlCSV_READ_PATH As String
            Public XmlCSV_READ_PATHLast As String
            Public XmlCSV_READ_Last As String
            Public XmlCSV_WRITE_PATH As String
            Public XmlCSV_WRITE_PATHLast As String
            Public XmlCSV_WRITE_Last As String
            Public XmlEXCEL_PATH As String
            Public XmlPDF_PATH As String
            Public XmlLOG_PATH As String
            Public XmlLOG As String
            Public Xml端末Level As String
            Public Xml担当Level As String
            Public XmlメンテMode As String
            Public Xml実行チェック As String
            Public XmlSuperPassWord As String
            Public XmlPrintNo As String
            Public Xml検索 As String
            Public XmlTotalPage As String
        End Structure
        ''' <summary>
        ''' The path is appended to mstrPATH, which must be set before pfc共通開始 or psb共通終了 is called.
        ''' </summary>
        Const INI_FILE As String = "\INI\初期設定.xml"

        Public mstrPATH As String
        Public gintSYS_TYPE As Integer
        Public mstrSYSTEM_DIR As String
        ''' <summary>
        ''' Holds the settings from the read in pfc共通開始 until psb共通終了 writes them back, so changes
        ''' made in between are saved.
        ''' </summary>
        Public Xml初期設定 As XmlIni
        Public mcnnMate As New OracleConnection
        ''' <summary>
        ''' Holds the date as an eight-digit yyyyMMdd number, which fits in an Integer.
        ''' mintSYSDATE_Time holds HHmmss, so 14:05:09 becomes 140509.
        ''' </summary>
        Public mintSYSDATE As Integer
        Public mintSYSDATE_Time As Integer
        Public mstrMsg_1 As String

        'ＣＳＶ書出し（保存ダイアログ）
        Public mstrCSV_Write_Title As String
        Public mstrCSV_Write_Name As String
        Public mstrCSV_Write_Path As String
        Public mstrCSV_Write_Filter As String
        Public mstrCSV_Write_Filter_Chk As String
        Public mstrCSV_Write_File_Name As String
        Public mintCSV_Write_Status As Integer

        Dim Shift_JIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
        ''' <summary>
        ''' A single serializer serves both the read and the write-back, so both use the same XmlIni
        ''' layout.
        ''' </summary>
        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(XmlIni))

        ''' <summary>
        ''' 共通開始: reads the settings; False when they can't be read.
        ''' </summary>
        Public Function pfc共通開始(ByVal objForm As Object) As Boolean
            ' Any failure, whether a missing file, bad XML or an unreadable path, returns False
            ' and leaves Xml初期設定 as it was.
            Try
                Using objStreamReader As New System.IO.StreamReader(mstrPATH & INI_FILE, Shift_JIS)
                    Xml初期設定 = CType(serializer.Deserialize(objStreamReader), XmlIni)
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' 共通終了: writes the settings back, so the next start has them.
        ''' </summary>
        Public Sub psb共通終了()
            ' Overwrites the file in Shift_JIS, the same encoding used to read it. This method has
            ' no Try, so exceptions reach the caller.
            Using objStreamWriter As New System.IO.StreamWriter(mstrPATH & INI_FILE, False, Shift_JIS)
                serializer.Serialize(objStreamWriter, Xml初期設定)
            End Using
        End Sub

        Public Function pfcDBOpen() As Boolean
            Try
                ' The connection string comes from the settings, so pfc共通開始 has to succeed first.
                mcnnMate.ConnectionString = Xml初期設定.Xmlオラクル
                mcnnMate.Open()
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Sub pfcGetSysdate()
            ' Now is read only once, so the date and the time come from the same instant even
            ' across midnight.
            Dim dtmNow As DateTime = Now
            mintSYSDATE = CInt(dtmNow.ToString("yyyyMMdd"))
            mintSYSDATE_Time = CInt(dtmNow.ToString("HHmmss"))
        End Sub

        ''' <summary>
        ''' メッセージ取得: sets mstrMsg_1; False when the message table has none.
        ''' </summary>
        Public Function FncGET_MSG(ByVal intNo1 As Integer, ByVal intNo2 As Integer) As Boolean
            Dim cmd As New OracleCommand("SELECT MSG FROM MSGMST WHERE MSG_NO1 = :MSG_NO1 AND MSG_NO2 = :MSG_NO2", mcnnMate)
            Dim dtb As New DataTable
            cmd.Parameters.Add("MSG_NO1", intNo1)
            cmd.Parameters.Add("MSG_NO2", intNo2)
            Dim adp As New OracleDataAdapter(cmd)
            ' Fill returns the row count. When it is zero, mstrMsg_1 keeps its previous text, so
            ' callers must check the result.
            If adp.Fill(dtb) = 0 Then Return False
            ' Only the first row is used if the two numbers match more than one.
            mstrMsg_1 = dtb.Rows(0).Item("MSG").ToString
            Return True
        End Function

        ''' <summary>
        ''' 保存ダイアログ: sets mintCSV_Write_Status, and on OK the file name and its folder.
        ''' </summary>
        Public Function pfcCSV_Write_Main() As Integer
            Using dlg As New SaveFileDialog
                dlg.Title = mstrCSV_Write_Title
                dlg.FileName = mstrCSV_Write_Name
                dlg.InitialDirectory = mstrCSV_Write_Path
                dlg.Filter = mstrCSV_Write_Filter
                ' Both Cancel and closing the dialog count as cancel.
                If dlg.ShowDialog() <> DialogResult.OK Then
                    mintCSV_Write_Status = CSV_WRITE_CANCEL
                ElseIf String.Compare(System.IO.Path.GetExtension(dlg.FileName), mstrCSV_Write_Filter_Chk, True) <> 0 Then
                    mintCSV_Write_Status = CSV_WRITE_NO
                Else
                    mintCSV_Write_Status = CSV_WRITE_OK
                    mstrCSV_Write_File_Name = dlg.FileName
                    ' Keeping the chosen folder makes the next dialog open there.
                    mstrCSV_Write_Path = System.IO.Path.GetDirectoryName(dlg.FileName)
                End If
            End Using
            Return mintCSV_Write_Status
        End Function

        ''' <summary>
        ''' ＣＳＶ書込み: mode 0 creates the file with strData as given, mode 1 appends it as a line.
        ''' </summary>
        Public Function pfcCSV_Write_Item(ByVal strPGMID As String, ByVal intMode As Integer, ByVal strData As String) As Boolean
            Try
                ' Mode 0 overwrites the file and adds no line break, so the caller supplies one if
                ' needed. Any other mode appends strData followed by CRLF, creating the file if it
                ' is missing.
                If intMode = 0 Then
                    System.IO.File.WriteAllText(mstrCSV_Write_File_Name, strData, Shift_JIS)
                Else
                    System.IO.File.AppendAllText(mstrCSV_Write_File_Name, strData & vbCrLf, Shift_JIS)
                End If
                Return True
            Catch ex As Exception
                ' Any I/O failure returns False without a message.
                Return False
            End Try
        End Function
    End Class
End Namespace
