''' <summary>
''' Form whose multi-line text box holds entries written as key/message; on closing it parses them
''' into the shared scripture string and the numbered extra-prayer array. A key of S, in any case,
''' sets the scripture, and a numeric key fills that slot, so "3/ Pray for rain" stores "Pray for
''' rain" in slot 3.
''' </summary>
Public Class Exchange_Prayer_Setup

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub Exchange_Prayer_Setup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim S_Pos, a As Integer
        Dim Title As String
        Dim Msg As String

        ' Reallocating to 33 empty slots (0 to 32) discards earlier entries, so only lines present
        ' at this close survive.
        ReDim Exchange_Extra_Prayer(32)

        For Each Me_Line As String In Text_In.Lines
            If Len(Me_Line) > 0 Then
                For S_Pos = 1 To Len(Me_Line) - 1
                    If Mid$(Me_Line, S_Pos, 1) = "/" Then
                        Title = CommonFunction.Left1(Me_Line, S_Pos - 1)
                        ' Only the first slash splits the line, so later slashes stay inside the
                        ' message.
                        Msg = Trim(CommonFunction.Right1(Me_Line, Len(Me_Line) - S_Pos))
                        If UCase(Title) = "S" Then
                            Exchange_Prayer_Scripture = Msg
                            Exit For
                        End If
                        ' Val returns 0 for a non-numeric key, so such lines land in slot 0.
                        a = Val(Title)
                        If a >= 0 AndAlso a <= UBound(Exchange_Extra_Prayer) Then Exchange_Extra_Prayer(a) = Msg
                        Exit For
                    End If
                Next S_Pos
            End If
        Next Me_Line
    End Sub

    Private Sub Exchange_Prayer_Setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
