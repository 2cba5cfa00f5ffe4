Imports System.IO

''' <summary>
''' The lookup mode, as a calling program uses it, and the rules of the key panel and input box.
''' </summary>
Public Class LookupTests
    Inherits FormTest

    ''' <summary>
    ''' Sets lookup mode (gintInMode 0) for company intKaisya. Flags 1 to Length-2 are switched on
    ''' except those listed in intOff, while the first and last flags are left untouched.
    ''' </summary>
    Private Sub Lookup(ByVal frmIn As mFrmTenpo_OUT, ByVal intKaisya As Integer, ByVal ParamArray intOff() As Integer)
        frmIn.gintInMode = 0
        frmIn.gintInKaisya = intKaisya
        For i As Integer = 1 To frmIn.gblnIn有効.Length - 2
            frmIn.gblnIn有効(i) = Not intOff.Contains(i)
        Next
    End Sub

    <Fact>
    Public Sub Lookup_CallerPicksAStoreOfItsCompany()
        ' Recreates the shared objects as Main does, since the form is started here without
        ' StartForm.
        gobjCommDB = New clsCommDB.mclsCommDB
        gobjTenpo = New clsTENPO.mclsTENPO
        frm = New mFrmTenpo_OUT
        Lookup(frm, 2)
        Dim strCodes As String = ""
        ' Runs while the modal form is showing. It records the listed codes, moves to the second
        ' row and presses F12 through the key panel.
        OnDialog(Sub(dlg)
                     strCodes = ListedCodes()
                     frm.dgvBody.CurrentCell = frm.dgvBody.Rows(1).Cells(0)
                     frm.CntFP.cntFkey_Down_Chk(12)
                 End Sub)
        frm.ShowDialog()
        ' Company 2 has stores 1 and 5, so the second row is store 5.
        Assert.Equal("1,5", strCodes)
        Assert.StartsWith("店舗マスタ検索（　一覧表示　） (Ver ", frm.lblTITLE.Text)
        ' F12 marks the result as chosen and returns that row's code and name.
        Assert.True(frm.gblnOutFlag)
        Assert.Equal(5, frm.gintOutCD)
        Assert.Equal("梅田店", frm.gstrOutNM)
    End Sub

    <Fact>
    Public Sub LookupFlags_PickQueryColumnsGridColumnsAndOutputKeys()
        frm = StartForm(Sub(f)
                            ' Company 1 with flags 5 and 19 off, and flag 0 switched on
                            ' separately.
                            Lookup(f, 1, 5, 19)
                            f.gblnIn有効(0) = True
                        End Sub)
        ' The assertions tie each flag to a query column, a grid column or an output key.
        Assert.True(gDBTable.Columns.Contains("FSTENCD"))
        Assert.False(gDBTable.Columns.Contains("FSTEN"))
        Assert.False(frm.dgvBody.Columns("ZIPCD").Visible)
        Assert.True(frm.dgvBody.Columns("KANA").Visible)
        Assert.False(frm.CntFP.mcntFPintF_FUNC(5) Or frm.CntFP.mcntFPintF_FUNC(8))
        Assert.True(frm.CntFP.mcntFPintF_FUNC(12))
    End Sub

    <Fact>
    Public Sub Pdf_FiftyStoresMakeTwoPages()
        ' Company 3 has 50 stores. At 45 rows per page, page one takes 45 and page two takes 5,
        ' numbered (50-1)\45+1 = 2.
        frm = StartForm(Sub(f) Lookup(f, 3))
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "tenpo-paging.pdf")
        File.Delete(strFile)
        SaveAs(strFile)
        PressKey(frm, 7)
        Dim strPdf As String = File.ReadAllText(strFile, System.Text.Encoding.ASCII)
        Assert.Equal(2, System.Text.RegularExpressions.Regex.Matches(strPdf, "/Type\s*/Page\b").Count)
        ' The progress bar ends at the last row printed.
        Assert.Equal(50, frm.CntFP.mcntFPintPbar(1))
    End Sub

    <Fact>
    Public Sub Keys_DisabledDoNothing_F11AndClickSearch()
        frm = StartForm()
        ' F12 is not enabled here, so the form neither returns a result nor closes.
        PressKey(frm, 12)
        Assert.False(frm.gblnOutFlag)
        Assert.False(frm.IsDisposed)
        Dim cmdKey As Button = frm.CntFP.Controls.OfType(Of Button).First(Function(b) b.Text.EndsWith("検索"))
        Assert.Equal(Drawing.Color.LightCoral, frm.CntFP.Controls.OfType(Of Button).First(Function(b) b.Text.EndsWith("終了")).BackColor)
        frm.NnsTxtSearch.Text = "21"
        ' Clicking the search key and pressing F11 both run the search with the box text.
        cmdKey.PerformClick()
        Assert.Equal("21", ListedCodes())
        frm.NnsTxtSearch.Text = "12"
        Raise(frm, "OnKeyDown", New KeyEventArgs(Keys.F11))
        Assert.Equal("12,120", ListedCodes())
    End Sub

    <Fact>
    Public Sub SearchBox_CodeModeTakesDigits_NameModeCapsShiftJisBytes()
        frm = StartForm()
        Dim box As NnsTextBox.NnsTextBox = frm.NnsTxtSearch
        ' In code mode a letter is refused and a digit is taken.
        Assert.True(KeyRefused(box, "a"c))
        Assert.False(KeyRefused(box, "7"c))
        Assert.Equal(5, box.MaxLength)
        frm.rdbNm.Checked = True
        ' Nine full-width kana plus ｱ make 18+1 = 19 bytes and are accepted. Ten kana make 20+1 =
        ' 21 and are refused.
        box.Text = "あいうえおかきくけ"
        Assert.False(KeyRefused(box, "ｱ"c))
        box.Text = "あいうえおかきくけこ"
        Assert.True(KeyRefused(box, "ｱ"c))
    End Sub

    Private Function KeyRefused(ByVal box As TextBox, ByVal chr As Char) As Boolean
        Dim e As New KeyPressEventArgs(chr)
        ' With the caret at the end and no selection, the byte check counts the whole text plus
        ' the key.
        box.SelectionStart = box.Text.Length
        Raise(box, "OnKeyPress", e)
        Return e.Handled
    End Function
End Class
