''' <summary>
''' Shows the formatted SQL text and the rows of Master_Table in a grid once the form is first
''' displayed, and on closing disposes that same table object, the grid and the form.
''' </summary>
Public Class X_Developer_Preview
    Dim table As DataTable
    Private Sub X_Developer_Preview_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        table.Dispose()
        Preview_List.Dispose()
        Me.Dispose()
    End Sub
    Sub New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub X_Developer_Preview_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub X_Developer_Preview_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        sql_Box.Text = Format_Sql_Memory

        table = Master_Table

        Preview_List.Columns.Clear()

        ' Clearing columns, bindings and the old source before assigning the table lets the grid
        ' rebuild its columns from the table's schema.
        Preview_List.DataBindings.Clear()
        Preview_List.DataSource = Nothing
        Preview_List.DataMember = Nothing

        Preview_List.DataSource = table

        Change_To_Arial_10_Font(Preview_List)
        ' The form is placed at the top edge, 1925 pixels from the left.
        Me.Top = 0
        Me.Left = 1925
    End Sub

    Private Sub Preview_List_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Preview_List.CellContentClick

    End Sub
End Class
