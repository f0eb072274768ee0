''' <summary>
''' Lets the user pick which of eight basic filter categories are in use, and keeps that choice in a
''' settings file between sessions. Loading fills the checked list, then restores each item's state
''' from the file, one line per item in list order. When the file is absent, all eight items are
''' checked instead. Closing is refused until at least one item is checked, and the eight states are
''' then written back as -1 or 0 for the next load.
''' </summary>
Public Class Filters_Config

    Private Sub Filters_Config_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'save the setup data
        Dim flag As Integer = 0
        ' Only the first eight items are examined, and the scan stops at the first ticked one;
        ' flag stays 0 when none is ticked.
        For a As Integer = 0 To 7
            If Basic_Filter.GetItemChecked(a) Then
                flag = -1
                Exit For
            End If
        Next

        If flag = 0 Then
            MsgBox("You need to select at least one category before exiting this area", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
            ' Cancelling keeps the form open and skips the save below, so the file is left as it
            ' was.
            e.Cancel = True
            Exit Sub
        End If

        Dim stWriter As System.IO.StreamWriter
        stWriter = New System.IO.StreamWriter(local_setting_path & "Basic_Filtering_Setup.dat")
        For i As Integer = 0 To 7 '8 items in total
            If Basic_Filter.GetItemChecked(i) Then
                stWriter.WriteLine(-1)
            Else
                stWriter.WriteLine(0)
            End If
        Next
        stWriter.Close()
        stWriter.Dispose()

        Me.Dispose()
    End Sub
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Filters_Config_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Change_To_Arial_10_Font(Basic_Filter)

        ' Restoring below works by position 0 to 7, so these entries must be in place, in this
        ' order, before saved states are applied.
        CommonClass.ListBuild(Basic_Filter, "Status", 1)
        CommonClass.ListBuild(Basic_Filter, "Individual Groups", 2)
        CommonClass.ListBuild(Basic_Filter, "Active Ministry", 3)
        CommonClass.ListBuild(Basic_Filter, "Potential Ministry", 4)
        CommonClass.ListBuild(Basic_Filter, "Family Group", 5)
        CommonClass.ListBuild(Basic_Filter, "Occupation", 6)
        CommonClass.ListBuild(Basic_Filter, "Sms List", 7)
        CommonClass.ListBuild(Basic_Filter, "Email List", 8)

        If (System.IO.File.Exists(local_setting_path & "Basic_Filtering_Setup.dat") = True) Then ' file already exists
            Dim Index As Integer = 0
            Dim stReader As New System.IO.StreamReader(local_setting_path & "Basic_Filtering_Setup.dat")
            While stReader.Peek() <> -1
                ' CBool reads -1 as True and 0 as False, so line n of the file sets item n and a 0
                ' leaves it unchecked.
                If CBool(stReader.ReadLine()) Then
                    Basic_Filter.SetItemChecked(Index, True)
                End If
                Index += 1
            End While
            stReader.Close()
            stReader.Dispose()
        Else ' default all types will be used
            Basic_Filter.SetItemChecked(0, True)
            Basic_Filter.SetItemChecked(1, True)
            Basic_Filter.SetItemChecked(2, True)
            Basic_Filter.SetItemChecked(3, True)
            Basic_Filter.SetItemChecked(4, True)
            Basic_Filter.SetItemChecked(5, True)
            Basic_Filter.SetItemChecked(6, True)
            Basic_Filter.SetItemChecked(7, True)
        End If
    End Sub
    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub Basic_Filter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Basic_Filter.SelectedIndexChanged

    End Sub
End Class
