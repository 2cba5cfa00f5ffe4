Namespace Global.cntFkeyPanel86
    ''' <summary>
    ''' ファンクションキーパネル: keys F1 to F12, a message line and a progress bar. The arrays are
    ''' indexed by key number (0 to 24); cntsubFP_Disp shows them.
    ''' </summary>
    Public Class cntFkeyPanel86
        Inherits System.Windows.Forms.UserControl

        ''' <summary>
        ''' Entries 1 to 12 belong to the twelve buttons. cntsubFP_Disp does not show the other
        ''' indexes.
        ''' </summary>
        Public mcntFPintF_FUNC(24) As Boolean
        Public mcntFPstrL_NAME(24) As String
        Public mcntFPstrB_NAME(24) As String
        Public mcntFPcolBColor(24) As Color
        Public mcntFPcolFColor(24) As Color
        ''' <summary>
        ''' Only indexes 0 and 1 are used. cntsubFP_Disp(6) copies both to the bar.
        ''' </summary>
        Public mcntFPintPbar(1) As Integer      '0:最大 1:現在
        Public mcntFPstrMsg As String = ""

        ''' <summary>
        ''' Carries the key number that was pressed, from 1 to 12 for the buttons.
        ''' </summary>
        Public Event cntFkey_Down(ByVal e As Integer)

        ''' <summary>
        ''' Index 0 stays Nothing. Buttons live at 1 to 12, so the key number can be used directly
        ''' as the index.
        ''' </summary>
        Dim mcmdKey(12) As Button
        Dim mlblMsg As New Label
        Dim mpgbBar As New ProgressBar

        Public Sub New()
            Dim i As Integer
            Me.Size = New Size(788, 92)
            For i = 1 To 12
                mcmdKey(i) = New Button
                ' Keys sit 65 apart and are 62 wide, so key 12 spans 719 to 781, inside the
                ' 788-wide panel.
                mcmdKey(i).SetBounds(4 + (i - 1) * 65, 4, 62, 50)
                ' Leaving the keys out of the tab order keeps Tab and Enter focus movement on the
                ' form's inputs.
                mcmdKey(i).TabStop = False
                ' The Tag holds the key number that cmdKey_Click passes on.
                mcmdKey(i).Tag = i
                AddHandler mcmdKey(i).Click, AddressOf cmdKey_Click
                Me.Controls.Add(mcmdKey(i))
            Next
            mlblMsg.SetBounds(4, 60, 560, 24)
            mlblMsg.BorderStyle = BorderStyle.Fixed3D
            mlblMsg.TextAlign = ContentAlignment.MiddleLeft
            mpgbBar.SetBounds(570, 60, 210, 24)
            Me.Controls.Add(mlblMsg)
            Me.Controls.Add(mpgbBar)
        End Sub

        Public Sub mcntFP_Init()
            ' ReDim without Preserve resets every entry to False, Nothing or an empty Color. Set
            ' the new keys and then call cntsubFP_Disp(1).
            ReDim mcntFPintF_FUNC(24)
            ReDim mcntFPstrL_NAME(24)
            ReDim mcntFPstrB_NAME(24)
            ReDim mcntFPcolBColor(24)
            ReDim mcntFPcolFColor(24)
            ReDim mcntFPintPbar(1)
            mcntFPstrMsg = ""
        End Sub

        ''' <summary>
        ''' 1: the keys, 5: the message, 6: the progress bar.
        ''' </summary>
        Public Sub cntsubFP_Disp(ByVal intMode As Integer)
            Dim i As Integer
            Select Case intMode
                Case 1
                    For i = 1 To 12
                        ' The text has two lines, the upper name and then the lower name.
                        mcmdKey(i).Text = mcntFPstrL_NAME(i) & vbCrLf & mcntFPstrB_NAME(i)
                        mcmdKey(i).Enabled = mcntFPintF_FUNC(i)
                        mcmdKey(i).BackColor = mcntFPcolBColor(i)
                        mcmdKey(i).ForeColor = mcntFPcolFColor(i)
                    Next
                Case 5
                    mlblMsg.Text = mcntFPstrMsg
                Case 6
                    ' Maximum is set before Value because a Value above Maximum throws.
                    mpgbBar.Maximum = mcntFPintPbar(0)
                    mpgbBar.Value = mcntFPintPbar(1)
            End Select
            ' Refresh paints immediately, so progress appears even while a long print loop holds
            ' the UI thread.
            Me.Refresh()
        End Sub

        ''' <summary>
        ''' Raises cntFkey_Down(intKey) when that key is enabled.
        ''' </summary>
        Public Sub cntFkey_Down_Chk(ByVal intKey As Integer)
            ' Clicks and keyboard calls both pass through here, so a disabled key does nothing. An
            ' index outside 0 to 24 throws.
            If mcntFPintF_FUNC(intKey) Then RaiseEvent cntFkey_Down(intKey)
        End Sub

        Private Sub cmdKey_Click(ByVal sender As Object, ByVal e As EventArgs)
            cntFkey_Down_Chk(CInt(CType(sender, Button).Tag))
        End Sub
    End Class
End Namespace
