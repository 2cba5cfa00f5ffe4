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
    Dim mfmtCell As New StringFormat(StringFormatFlags.NoWrap)
    '印字列（1/100インチ）: 項目名, 見出し, 左端; 用紙 A4 = 827 x 1169
    Dim mstrCol() As String = {"CD", "NM", "KANA", "ZIPCD", "ADDR1", "TEL"}
    Dim mstrHead() As String = {"店舗ｺｰﾄﾞ", "店舗名", "カナ", "郵便番号", "住所", "電話番号"}
    Dim msngLeft() As Single = {50, 120, 290, 430, 510, 677, 777}
    Const TOP_Y As Single = 50
    Const LINE_H As Single = 20
    Const ROW_PER_PAGE As Integer = 45
    Dim mstrEndMsg() As String = {"", "表示しました。", "即印字終了しました。", "ＰＤＦ書出し終了しました。"}

    Public Sub New()
        mdocPrint.DefaultPageSettings.PaperSize = New Printing.PaperSize("A4", 827, 1169)
        mdocPrint.DocumentName = "店舗マスタ一覧"
        Me.Text = mdocPrint.DocumentName
    End Sub

    Private Sub mFrmRptPrint_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If gintPrintType = 1 Then
            Me.Document = mdocPrint
            Me.WindowState = FormWindowState.Maximized
        End If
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
    ''' One page, in 1/100 inch: title, column heads, up to ROW_PER_PAGE stores and the page number.
    ''' </summary>
    Private Sub mdocPrint_PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs) Handles mdocPrint.PrintPage
        Dim g As Graphics = e.Graphics
        Dim i, intLine As Integer
        Dim sngY As Single = TOP_Y + 40

        ' Mono draws a printer page in points and enlarges its text by 100/72: drawn in points at
        ' 72/100 scale, the printed page matches the preview, which is right in 1/100 inch.
        If Not mdocPrint.PrintController.IsPreview AndAlso Type.GetType("Mono.Runtime") IsNot Nothing Then
            g.PageUnit = GraphicsUnit.Point
            g.ScaleTransform(0.72, 0.72)
        End If
        subDrawText(g, mdocPrint.DocumentName, mfntTitle, msngLeft(0), TOP_Y, 400)
        For i = 0 To mstrHead.Length - 1
            subDrawText(g, mstrHead(i), mfntBody, msngLeft(i), sngY, msngLeft(i + 1) - msngLeft(i) - 5)
        Next
        sngY += LINE_H
        g.DrawLine(Pens.Black, msngLeft(0), sngY, msngLeft(mstrCol.Length), sngY)
        Do While intLine < ROW_PER_PAGE AndAlso mintRow < gDBTable.Rows.Count
            sngY += 4
            For i = 0 To mstrCol.Length - 1
                If gDBTable.Columns.Contains(mstrCol(i)) Then
                    subDrawText(g, gDBTable.Rows(mintRow).Item(mstrCol(i)).ToString, mfntBody, msngLeft(i), sngY, msngLeft(i + 1) - msngLeft(i) - 5)
                End If
            Next
            sngY += LINE_H - 4
            mintRow += 1
            intLine += 1
        Loop
        subDrawText(g, "- " & ((mintRow - 1) \ ROW_PER_PAGE + 1) & " -", mfntBody, 390, 1110, 100)

        gcntFP.mcntFPintPbar(1) = mintRow
        gcntFP.cntsubFP_Disp(6)
        e.HasMorePages = mintRow < gDBTable.Rows.Count
    End Sub

    Private Sub subDrawText(ByVal g As Graphics, ByVal strText As String, ByVal fnt As Font, ByVal sngX As Single, ByVal sngY As Single, ByVal sngWidth As Single)
        g.DrawString(strText, fnt, Brushes.Black, New RectangleF(sngX, sngY, sngWidth, LINE_H * 2), mfmtCell)
    End Sub

    Private Sub mdocPrint_EndPrint(ByVal sender As Object, ByVal e As Printing.PrintEventArgs) Handles mdocPrint.EndPrint
        gcntFP.mcntFPstrMsg = mstrEndMsg(gintPrintType)
        gcntFP.cntsubFP_Disp(5)
    End Sub
End Class
