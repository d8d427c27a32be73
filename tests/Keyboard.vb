Imports System.Reflection

''' <summary>
''' Raises on a control the events that a key press raises: PreviewKeyDown, then KeyPress, which
''' may drop the character; a kept character is then put into the text box as typing puts it.
''' A click on a grid cell makes it current and raises MouseClick.
''' </summary>
Friend Module Keyboard

    Sub Type(box As TextBox, text As String)
        For Each ch As Char In text
            Dim key As Keys = If(ch = "."c, Keys.OemPeriod, CType(AscW(Char.ToUpperInvariant(ch)), Keys))
            Raise(box, "OnPreviewKeyDown", New PreviewKeyDownEventArgs(key))
            Dim e As New KeyPressEventArgs(ch)
            Raise(box, "OnKeyPress", e)
            If Not e.Handled Then box.SelectedText = ch
        Next
    End Sub

    Sub PressTab(box As TextBox)
        Raise(box, "OnPreviewKeyDown", New PreviewKeyDownEventArgs(Keys.Tab))
    End Sub

    Sub Click(grid As DataGridView, row As Integer, column As Integer)
        grid.CurrentCell = grid.Rows(row).Cells(column)
        Raise(grid, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
    End Sub

    Private Sub Raise(control As Control, method As String, e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub

End Module
