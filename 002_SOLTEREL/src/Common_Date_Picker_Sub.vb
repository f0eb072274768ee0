Module Common_Date_Picker_Sub
    Public Function Activate_Date_Picker(ByVal text_Box As TextBox, ByVal W_Form As Form) As String
        'Display The Date picker at the side of the calling date box and
        'return the result for the calling program to use

        Dim result As String

        Dim formLoc As Point = text_Box.PointToScreen(New Point(0, 0))
        formLoc = W_Form.PointToClient(formLoc)
        ' The picker opens 11 pixels to the right of the box. The value 240 is its assumed
        ' width and its own height is used, and it flips left or up when it would pass the calling form's
        ' right or bottom edge.
        pass1 = formLoc.X + W_Form.Left + text_Box.Width + 11
        pass2 = formLoc.Y + W_Form.Top
        If pass1 + 240 > W_Form.Width + W_Form.Left Then pass1 = formLoc.X - 240 + W_Form.Left
        If pass2 + Common_Date_Picker.Height > W_Form.Height + W_Form.Top Then pass2 = formLoc.Y - Common_Date_Picker.Height + W_Form.Top
        PassA = ""
        ' Any empty result returns the box's current text unchanged.
        Common_Date_Picker.ShowDialog()
        If Len(PassA) > 0 Then
            result = PassA
        Else
            result = text_Box.Text
        End If

        Return result

    End Function
End Module
