Imports System.IO
''' <summary>
''' The Directory's mapping setup (the layout is the main program's Mapping_Setup form): the default country and
''' state for maps, kept in Mapping.dat under path, country on the first line and state on the second, as Setup
''' writes them. pass1 is 0 after OK and -1 when the window is cancelled or closed.
''' </summary>
Public Class Mapping_Setup
    Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Mapping_Setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pass1 = -1
        If File.Exists(path & "Mapping.dat") Then
            Using reader As New StreamReader(path & "Mapping.dat")
                live_country.Text = Trim(reader.ReadLine)
                live_State.Text = Trim(reader.ReadLine)
            End Using
        End If
    End Sub

    Private Sub Btn_OK_Click(sender As Object, e As EventArgs) Handles Btn_OK.Click
        If Len(Trim(live_country.Text)) = 0 Then
            MsgBox("Please enter the country that Pastoral Care is being run in", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Using writer As New StreamWriter(path & "Mapping.dat")
            writer.WriteLine(Trim(live_country.Text))
            writer.WriteLine(Trim(live_State.Text))
        End Using
        pass1 = 0
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub Mapping_Setup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
End Class
