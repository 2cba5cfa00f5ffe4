Imports System.Reflection

''' <summary>
''' Starts the form as Sub Main joins it, presses its keys and answers the modal dialogs it opens.
''' </summary>
Module modFormDriver
    Public Function StartForm(Optional ByVal setup As Action(Of mFrmTenpo_OUT) = Nothing) As mFrmTenpo_OUT
        gobjCommDB = New clsCommDB.mclsCommDB
        gobjTenpo = New clsTENPO.mclsTENPO
        Dim frm As New mFrmTenpo_OUT
        If setup IsNot Nothing Then setup(frm)
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Public Sub PressKey(ByVal frm As mFrmTenpo_OUT, ByVal intKey As Integer)
        frm.CntFP.cntFkey_Down_Chk(intKey)
        Application.DoEvents()
    End Sub

    ''' <summary>Calls a protected On… method of a control, as a user's input would.</summary>
    Public Sub Raise(ByVal ctl As Control, ByVal strMethod As String, ByVal e As EventArgs)
        Dim m As MethodInfo = GetType(Control).GetMethod(strMethod, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType}, Nothing)
        If m Is Nothing Then m = ctl.GetType.GetMethod(strMethod, BindingFlags.NonPublic Or BindingFlags.Instance)
        m.Invoke(ctl, New Object() {e})
    End Sub

    Public Function ListedCodes() As String
        Return String.Join(",", gDBTable.Rows.Cast(Of DataRow).Select(Function(r) r("CD").ToString))
    End Function

    Private mtmrWaiting As New List(Of Timer)

    ''' <summary>
    ''' Runs act on the next modal form that opens while the code under test waits on it, and that fits.
    ''' </summary>
    Public Sub OnDialog(ByVal act As Action(Of Form), Optional ByVal fits As Func(Of Form, Boolean) = Nothing)
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms
                                     If frm.Modal AndAlso frm.Visible AndAlso (fits Is Nothing OrElse fits(frm)) Then
                                         tmr.Stop()
                                         mtmrWaiting.Remove(tmr)
                                         act(frm)
                                         Return
                                     End If
                                 Next
                             End Sub
        mtmrWaiting.Add(tmr)
        tmr.Start()
    End Sub

    ''' <summary>Stops the waits that a failed test left and drops the dialogs it left open.</summary>
    Public Sub EndWaits()
        For Each tmr As Timer In mtmrWaiting
            tmr.Stop()
        Next
        mtmrWaiting.Clear()
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList
            frm.Dispose()
        Next
    End Sub

    Private Function MessageText(ByVal frm As Form) As FieldInfo
        Return frm.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
    End Function

    ''' <summary>Closes the next message box and returns a holder that receives its text.</summary>
    Public Function NextMessage() As String()
        Dim strText(0) As String
        OnDialog(Sub(frm)
                     strText(0) = MessageText(frm).GetValue(frm)
                     frm.Close()
                 End Sub, Function(frm) MessageText(frm) IsNot Nothing)
        Return strText
    End Function

    ''' <summary>Answers the next save dialog with strFile; Nothing cancels it.</summary>
    Public Sub SaveAs(ByVal strFile As String)
        OnDialog(Sub(frm)
                     If strFile Is Nothing Then
                         CType(frm.CancelButton, Button).PerformClick()
                     Else
                         FileNameBox(frm).Text = strFile
                         CType(frm.AcceptButton, Button).PerformClick()
                     End If
                 End Sub, Function(frm) MessageText(frm) Is Nothing)
    End Sub

    Private Function FileNameBox(ByVal ctl As Control) As Control
        For Each c As Control In ctl.Controls
            If TypeOf c Is ComboBox AndAlso c.Text.EndsWith(gobjCommDB.mstrCSV_Write_Name) Then Return c
            Dim found As Control = FileNameBox(c)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function
End Module

''' <summary>Closes the form that a test started.</summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected frm As mFrmTenpo_OUT

    Public Sub Dispose() Implements IDisposable.Dispose
        If frm IsNot Nothing AndAlso Not frm.IsDisposed Then frm.Close()
        EndWaits()
    End Sub
End Class
