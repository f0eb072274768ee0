' The classroom report's first dialog: the department and classes the report covers (Sign_Class_Filter,
' Sign_Class_Filter_Type, pass2), the report's other options cleared and no date filter (PassB, which
' the run dialogs read), pass23 and pass24 -1 to include the classes' students and teachers (the class
' portrait reports' sub reports), pass1 -1 when cancelled; the dialog of Pre_Flight_Class2_Common.
Public Class Pre_Flight_Class_Common
    Inherits Pre_Flight_Class2_Common

    Public Sub New()
        InitializeComponent()
        ' The options stand right of the class panel, which the base has scaled to its font.
        Include_Students.Left = Class_panel.Right + 12
        Include_Teachers.Left = Include_Students.Left
        Width += Include_Students.Width + 24
    End Sub

    Private Sub No_Date_Filter(sender As Object, e As EventArgs) Handles Btn_Load.Click
        PassB = ""
        pass23 = CInt(Include_Students.Checked)
        pass24 = CInt(Include_Teachers.Checked)
    End Sub
End Class
