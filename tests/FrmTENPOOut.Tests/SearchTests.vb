<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test gets a newly started form, and the inherited Dispose closes it and stops any dialog
''' waits that are still pending.
''' </summary>
Public Class SearchTests
    Inherits FormTest

    Public Sub New()
        frm = StartForm()
    End Sub

    <Fact>
    Public Sub Start_ListsTheSettingsCompanyInCodeOrder()
        Assert.StartsWith("店舗マスタ出力処理 (Ver ", frm.lblTITLE.Text)
        Assert.Equal("店舗ｺｰﾄﾞ", frm.dgvBody.Columns("CD").HeaderText)
        Assert.Equal("店舗名（漢字）", frm.dgvBody.Columns("NM").HeaderText)
        ' ListedCodes reads the global gDBTable rather than the grid, so this checks the codes
        ' that the search loaded, in numeric code order.
        Assert.Equal("1,2,12,21,120", ListedCodes())
        Assert.True(frm.dgvBody.Visible)
        Assert.Equal("本店", frm.dgvBody.Rows(0).Cells("NM").Value)
        Assert.True(frm.CntFP.mcntFPintF_FUNC(3))
        Assert.False(frm.CntFP.mcntFPintF_FUNC(12))
    End Sub

    <Fact>
    Public Sub CodeSearch_PrefixAndPartialMatch()
        frm.NnsTxtSearch.Text = "1"
        ' Key 11 runs the search with the current settings.
        PressKey(frm, 11)
        ' Prefix matching works on the code's text, so "1" also matches 12 and 120.
        Assert.Equal("1,12,120", ListedCodes())
        ' Partial matching stays selected for the search that follows.
        frm.rdbPart.Checked = True
        frm.NnsTxtSearch.Text = "2"
        PressKey(frm, 11)
        Assert.Equal("2,12,21,120", ListedCodes())
    End Sub

    <Fact>
    Public Sub NameSearch_PrefixPartialAndNothingFound()
        frm.rdbNm.Checked = True
        frm.NnsTxtSearch.Text = "新宿"
        PressKey(frm, 11)
        Assert.Equal("2,120", ListedCodes())
        ' The wait is registered before the key press because the message box is modal and blocks
        ' PressKey until the timer closes it.
        Dim strMsg() As String = NextMessage()
        frm.NnsTxtSearch.Text = "南口"
        PressKey(frm, 11)
        Assert.Equal("対象データは見つかりませんでした", strMsg(0))
        frm.rdbPart.Checked = True
        frm.NnsTxtSearch.Text = "南口"
        PressKey(frm, 11)
        Assert.Equal("120", ListedCodes())
    End Sub

    <Fact>
    Public Sub CodeRange_CombosBoxesAndNames()
        frm.cboinPnl1_F.SelectedIndex = 1
        ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, so the handler is
        ' invoked directly.
        Raise(frm.cboinPnl1_F, "OnSelectionChangeCommitted", EventArgs.Empty)
        Assert.Equal("2", frm.txtinPnl1_F.Text)
        Assert.Equal("新宿店", frm.lblinPnl1_F.Text)
        frm.txtinPnl1_T.Text = "21"
        Raise(frm.txtinPnl1_T, "OnLostFocus", EventArgs.Empty)
        Assert.Equal("横浜店", frm.lblinPnl1_T.Text)
        PressKey(frm, 11)
        Assert.Equal("2,12,21", ListedCodes())
        frm.txtinPnl1_F.Text = ""
        Raise(frm.txtinPnl1_F, "OnLostFocus", EventArgs.Empty)
        Raise(frm.txtinPnl1_T, "OnLostFocus", EventArgs.Empty)
        PressKey(frm, 11)
        ' An empty From bound leaves only the upper limit of 21.
        Assert.Equal("1,2,12,21", ListedCodes())
        frm.txtinPnl1_T.Text = ""
        PressKey(frm, 11)
        Assert.Equal("1,2,12,21,120", ListedCodes())
    End Sub

    <Fact>
    Public Sub CodeRange_FromAboveTo_ShowsMessage16()
        frm.txtinPnl1_F.Text = "21"
        frm.txtinPnl1_T.Text = "2"
        ' Armed before LostFocus, which opens the range error box.
        Dim strMsg() As String = NextMessage()
        Raise(frm.txtinPnl1_T, "OnLostFocus", EventArgs.Empty)
        Assert.StartsWith("範囲指定エラー", strMsg(0))
        Assert.Equal("", frm.lblinPnl1_T.Text)
    End Sub

    <Fact>
    Public Sub Cancel_HidesTheListAndClearsTheSearch()
        frm.NnsTxtSearch.Text = "1"
        PressKey(frm, 11)
        ' Key 3 cancels the search.
        PressKey(frm, 3)
        Assert.False(frm.dgvBody.Visible)
        Assert.Equal("", frm.NnsTxtSearch.Text)
        Assert.False(frm.CntFP.mcntFPintF_FUNC(12))
    End Sub
End Class
