Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

''' <summary>
''' 店舗マスタ一覧の印刷: reports gDBTable, the list of the last search, as paged A4. gintPrintType
''' 1 shows the preview, 2 prints to the default printer, 3 writes a PDF to
''' gobjCommDB.mstrCSV_Write_File_Name. Progress and the end message go to gcntFP.
''' </summary>
Public Class mFrmRptPrint
    Inherits PrintPreviewDialog

    Dim WithEvents mdocPrint As New Printing.PrintDocument
    Dim mintRow As Integer
    Dim mfntTitle As New Font("ＭＳ ゴシック", 14, FontStyle.Bold)
    Dim mfntBody As New Font("ＭＳ ゴシック", 9)
    '印字列（ポイント）: 項目名, 見出し, 左端; 用紙 A4 = 595 x 842
    Dim mstrCol() As String = {"CD", "NM", "KANA", "ZIPCD", "ADDR1", "TEL"}
    Dim mstrHead() As String = {"店舗ｺｰﾄﾞ", "店舗名", "カナ", "郵便番号", "住所", "電話番号"}
    Dim msngLeft() As Single = {36, 86, 206, 316, 371, 491, 559}
    Const TOP_Y As Single = 36
    Const LINE_H As Single = 14
    Const ROW_PER_PAGE As Integer = 50
    Dim mstrEndMsg() As String = {"", "表示しました。", "即印字終了しました。", "ＰＤＦ書出し終了しました。"}

    Public Sub New()
        mdocPrint.DefaultPageSettings.PaperSize = New Printing.PaperSize("A4", 827, 1169)
        mdocPrint.DocumentName = "店舗マスタ一覧"
    End Sub

    Private Sub mFrmRptPrint_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If gintPrintType = 1 Then Me.Document = mdocPrint
    End Sub

    Private Sub mFrmRptPrint_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Select Case gintPrintType
            Case 2
                mdocPrint.PrintController = New Printing.StandardPrintController
                mdocPrint.Print()
                Me.Close()
            Case 3
                subPDF_Write()
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Renders the pages to images and puts one on each PDF page.
    ''' </summary>
    Private Sub subPDF_Write()
        Dim ctlPreview As New Printing.PreviewPrintController
        mdocPrint.PrintController = ctlPreview
        mdocPrint.Print()
        Using pdf As New PdfDocument
            For Each info As Printing.PreviewPageInfo In ctlPreview.GetPreviewPageInfo()
                Dim page As PdfPage = pdf.AddPage()
                page.Size = PdfSharp.PageSize.A4
                Using ms As New System.IO.MemoryStream
                    info.Image.Save(ms, Imaging.ImageFormat.Png)
                    ms.Position = 0
                    Using gfx As XGraphics = XGraphics.FromPdfPage(page), img As XImage = XImage.FromStream(ms)
                        gfx.DrawImage(img, 0, 0, page.Width.Point, page.Height.Point)
                    End Using
                End Using
            Next
            pdf.Save(gobjCommDB.mstrCSV_Write_File_Name)
        End Using
    End Sub

    Private Sub mdocPrint_BeginPrint(ByVal sender As Object, ByVal e As Printing.PrintEventArgs) Handles mdocPrint.BeginPrint
        mintRow = 0
        gcntFP.mcntFPintPbar(0) = gDBTable.Rows.Count
    End Sub

    ''' <summary>
    ''' One page: title, column heads, up to ROW_PER_PAGE stores and the page number. Drawn in
    ''' points, so the printed page and the preview agree.
    ''' </summary>
    Private Sub mdocPrint_PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs) Handles mdocPrint.PrintPage
        Dim g As Graphics = e.Graphics
        Dim i, intLine As Integer
        Dim sngY As Single = TOP_Y + 30
        Dim fmt As New StringFormat(StringFormatFlags.NoWrap)

        g.PageUnit = GraphicsUnit.Point
        g.DrawString(mdocPrint.DocumentName, mfntTitle, Brushes.Black, msngLeft(0), TOP_Y)
        For i = 0 To mstrHead.Length - 1
            g.DrawString(mstrHead(i), mfntBody, Brushes.Black, msngLeft(i), sngY)
        Next
        sngY += LINE_H
        g.DrawLine(Pens.Black, msngLeft(0), sngY, msngLeft(mstrCol.Length), sngY)
        Do While intLine < ROW_PER_PAGE AndAlso mintRow < gDBTable.Rows.Count
            sngY += 2
            For i = 0 To mstrCol.Length - 1
                If gDBTable.Columns.Contains(mstrCol(i)) Then
                    g.DrawString(gDBTable.Rows(mintRow).Item(mstrCol(i)).ToString, mfntBody, Brushes.Black, _
                                 New RectangleF(msngLeft(i), sngY, msngLeft(i + 1) - msngLeft(i) - 4, LINE_H), fmt)
                End If
            Next
            sngY += LINE_H - 2
            mintRow += 1
            intLine += 1
        Loop
        g.DrawString("- " & ((mintRow - 1) \ ROW_PER_PAGE + 1) & " -", mfntBody, Brushes.Black, 280, 800)

        gcntFP.mcntFPintPbar(1) = mintRow
        gcntFP.cntsubFP_Disp(6)
        e.HasMorePages = mintRow < gDBTable.Rows.Count
    End Sub

    Private Sub mdocPrint_EndPrint(ByVal sender As Object, ByVal e As Printing.PrintEventArgs) Handles mdocPrint.EndPrint
        gcntFP.mcntFPstrMsg = mstrEndMsg(gintPrintType)
        gcntFP.cntsubFP_Disp(5)
    End Sub
End Class
