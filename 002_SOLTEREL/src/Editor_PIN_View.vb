Public Class Editor_PIN_View

    Private Sub Editor_PIN_View_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown

    End Sub

    Sub New()
        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Editor_PIN_View_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim PersonCount As Integer
            Common_Scaling.Change_To_Arial_10_Font(PIN_List)
            OpenSV("qry_pin_look_up_pin")
            ' The bound is inclusive, so this runs MaxRowSV + 1 times and adds no rows when
            ' MaxRowSV is below zero.
            For PersonCount = 0 To MaxRowSV
                Dim rowID As Integer = PIN_List.Rows.Add()
                ' Cell indexes 0, 1 and 2 follow the designer column order Pin, surname, Given.
                PIN_List.Rows(rowID).Cells(0).Value = ViewSV("personal_pin", PersonCount)
                PIN_List.Rows(rowID).Cells(1).Value = ViewSV("surname", PersonCount)
                PIN_List.Rows(rowID).Cells(2).Value = ViewSV("Name", PersonCount)

            Next

        Catch ex As Exception
            err("Editor Pin View window", ex, "", 0)
            Me.Close()
        End Try
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
End Class
