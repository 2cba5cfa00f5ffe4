Imports System.IO

Public Class OutputTests
    Inherits FormTest

    ''' <summary>
    ''' xUnit creates a new instance for each test, so the constructor empties this folder before
    ''' every test.
    ''' </summary>
    Private strDir As String = Path.Combine(Path.GetTempPath(), "tenpo-tests")
    Private Shared Shift_JIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")

    Public Sub New()
        frm = StartForm()
        If Directory.Exists(strDir) Then Directory.Delete(strDir, True)
        Directory.CreateDirectory(strDir)
    End Sub

    <Fact>
    Public Sub Csv_WritesTheListAndCloseKeepsItsFolder()
        Dim strFile As String = Path.Combine(strDir, "tenpo.csv")
        SaveAs(strFile)
        PressKey(frm, 8)
        ' The CSV is written in Shift_JIS, so it is read back the same way.
        Dim strLine() As String = File.ReadAllLines(strFile, Shift_JIS)
        Assert.Equal("店舗マスタ(TENPO)", strLine(0))
        Assert.StartsWith("店舗ｺｰﾄﾞ,店舗名（漢字）,店舗名（カナ）,郵便番号,", strLine(1))
        ' Title line, header line and five stores give seven lines.
        Assert.Equal(7, strLine.Length)
        Assert.StartsWith("1,本店,ﾎﾝﾃﾝ,100-0001,東京都千代田区,", strLine(2))
        Assert.EndsWith(",100,0,0,", strLine(2))
        Assert.StartsWith("120,", strLine(6))
        Assert.Equal("ＣＳＶ書出し終了しました。", frm.CntFP.mcntFPstrMsg)
        ' F1 closes the form, and the settings written on close keep the folder chosen for the
        ' CSV.
        PressKey(frm, 1)
        Assert.True(frm.IsDisposed)
        Dim strIni As String = File.ReadAllText(Path.Combine(Application.StartupPath, "INI", "初期設定.xml"), Shift_JIS)
        Assert.Contains("<XmlCSV_WRITE_PATHLast>" & strDir & "</XmlCSV_WRITE_PATHLast>", strIni)
    End Sub

    <Fact>
    Public Sub Csv_CancelAndOtherExtension_AreRefused()
        Dim strMsg() As String
        SaveAs(Nothing)
        ' The message is requested before the key is pressed, so the message shown during the key
        ' press is captured.
        strMsg = NextMessage()
        PressKey(frm, 8)
        Assert.Equal("ＣＳＶ書込み　キャンセル　されました。 ", strMsg(0))
        SaveAs(Path.Combine(strDir, "tenpo.txt"))
        strMsg = NextMessage()
        PressKey(frm, 8)
        Assert.Equal("ＣＳＶ書込み　ＣＳＶではありません。 ", strMsg(0))
        ' Neither the cancel nor the wrong extension leaves a file in the folder.
        Assert.Empty(Directory.GetFiles(strDir))
    End Sub

    <Fact>
    Public Sub Preview_ShowsThePagesOfTheList()
        Dim blnShown As Boolean
        OnDialog(Sub(dlg)
                     blnShown = TypeOf dlg Is mFrmRptPrint AndAlso CType(dlg, PrintPreviewDialog).Document IsNot Nothing
                     Dim tmEnd As DateTime = Now.AddSeconds(10)
                     ' Waits up to ten seconds, pumping messages, until the end message shows the
                     ' preview has finished its pages.
                     Do While frm.CntFP.mcntFPstrMsg = "" AndAlso Now < tmEnd
                         Application.DoEvents()
                     Loop
                     dlg.Close()
                 End Sub)
        PressKey(frm, 5)
        Assert.True(blnShown)
        Assert.Equal("表示しました。", frm.CntFP.mcntFPstrMsg)
        ' The five stores of the list all passed through the progress bar.
        Assert.Equal(5, frm.CntFP.mcntFPintPbar(1))
    End Sub

    <Fact>
    Public Sub Print_PutsThePagesInThePrinterQueue()
        Dim strOut As String = "/var/tmp/frmtenpo-print.ps"
        File.Delete(strOut)
        PressKey(frm, 6)
        Assert.Equal("即印字終了しました。", frm.CntFP.mcntFPstrMsg)
        Dim tmEnd As DateTime = Now.AddSeconds(30)
        ' Polls every 200 ms for up to 30 seconds until the output file is complete, marked by
        ' %%EOF.
        Do Until (File.Exists(strOut) AndAlso File.ReadAllText(strOut).Contains("%%EOF")) OrElse Now > tmEnd
            Threading.Thread.Sleep(200)
        Loop
        ' Five stores fit on one page.
        Assert.Contains("%%Pages: 1", File.ReadAllText(strOut))
    End Sub

    <Fact>
    Public Sub Pdf_WritesThePages_CancelWritesNothing()
        Dim strFile As String = Path.Combine(strDir, "tenpo.pdf")
        SaveAs(strFile)
        PressKey(frm, 7)
        Dim strPdf As String = File.ReadAllText(strFile, System.Text.Encoding.ASCII)
        Assert.StartsWith("%PDF", strPdf)
        ' The \b stops /Type /Pages from matching, so only page objects are counted.
        Assert.Equal(1, System.Text.RegularExpressions.Regex.Matches(strPdf, "/Type\s*/Page\b").Count)
        File.Delete(strFile)
        SaveAs(Nothing)
        Dim strMsg() As String = NextMessage()
        PressKey(frm, 7)
        Assert.Equal("ＰＤＦ書込み　キャンセル　されました。 ", strMsg(0))
        ' A cancelled save writes no PDF.
        Assert.False(File.Exists(strFile))
    End Sub
End Class
