Namespace Global.NnsTextBox
    ''' <summary>
    ''' 入力テキストボックス: NUM_MODE takes digits only, NnsMaxByte caps the Shift_JIS byte count,
    ''' NnsNextFocus moves on with Enter and NnsSelAll selects the text on entry.
    ''' </summary>
    Public Class NnsTextBox
        Inherits System.Windows.Forms.TextBox

        Public Enum CHAR_MODE
            FixString
        End Enum
        Public Enum USE_MODE
            LEFT_MODE
            NUM_MODE
        End Enum

        Public Property NnsCharMode As CHAR_MODE
        Public Property NnsDecimal As Integer
        Public Property NnsDefault As String = ""
        Public Property NnsErrValue As Boolean
        Public Property NnsExitCheck As Boolean
        Public Property NnsFormat As String = ""
        Public Property NnsMaxByte As Integer = 32767
        Public Property NnsMaxValue As Decimal
        Public Property NnsMinValue As Decimal
        Public Property NnsMode As USE_MODE
        Public Property NnsMsg As String = ""
        Public Property NnsNextFocus As Boolean
        Public Property NnsOnlyChar As String = ""
        Public Property NnsSelAll As Boolean
        Public Property Nnsﾏｲﾅｽ As Boolean

        Shared Shift_JIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Not Char.IsControl(e.KeyChar) Then
                ' In NUM_MODE any non-control character that Char.IsDigit rejects is refused
                ' before the byte check runs. Full-width digits count as digits here because
                ' IsDigit accepts every Unicode decimal digit.
                If NnsMode = USE_MODE.NUM_MODE AndAlso Not Char.IsDigit(e.KeyChar) Then
                    e.Handled = True
                ElseIf Shift_JIS.GetByteCount(Text.Remove(SelectionStart, SelectionLength) & e.KeyChar) > NnsMaxByte Then
                    e.Handled = True
                End If
            End If
            ' The base call still runs after refusing, so KeyPress handlers on the form see
            ' e.Handled already set.
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Enter AndAlso NnsNextFocus Then
                ' SuppressKeyPress keeps the Enter character away from OnKeyPress and from the
                ' text.
                e.SuppressKeyPress = True
                ' Moves forward to the next tab-stop control, including ones inside containers,
                ' and wraps to the first after the last.
                FindForm().SelectNextControl(Me, True, True, True, True)
            End If
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            ' Selecting everything on entry makes the first typed key replace the old value.
            If NnsSelAll Then SelectAll()
            MyBase.OnEnter(e)
        End Sub
    End Class
End Namespace
