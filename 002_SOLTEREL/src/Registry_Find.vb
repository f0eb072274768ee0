' Windows form that applies scaling and Arial 10 fonts to three controls, runs a series of list
' loaders on load, and then fills three year-filter combo boxes. The year filters are filled last,
' after the other loaders, and each one's starting selection depends on a matching load flag.
Partial Public Class Registry_Find
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Automatic scaling is set before the designer builds the controls, and the rescale runs
    ''' afterwards so that it acts on the created controls.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Registry_Find_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Common_Scaling.Change_To_Arial_10_Font(Commitment_find)

            Common_Scaling.Change_To_Arial_10_Font(Marriage_Find)

            Common_Scaling.Change_To_Arial_10_Font(Funeral_Find)

            Load_Commitment()
            Load_Location()
            Load_Officiating()
            Load_Sponsor()
            Load_Director()
            Load_Interment()
            load_Year_Filters()

        Catch ex As Exception
            Dim message_string As String
            message_string = ""
            ' If any step fails, the steps after it are skipped, and the exception goes to err
            ' with an empty message and 0.
            err("Registry Find load", ex, message_string, 0)
        End Try


    End Sub

    Public Sub load_Year_Filters()
        Dim current_Year As Integer
        current_Year = Now.Year

        Dim earliest_Year As Integer

        ' earliest_Year holds how many years back to list, not a year. In 2030, 2030-10 = 2020 is
        ' greater than 2015, so it is 15 and the list runs from 2030 down to 2015. In 2024 it is
        ' 10, so the list runs from 2024 down to 2014.
        If current_Year - 10 > 2015 Then
            earliest_Year = current_Year - 2015
        Else
            earliest_Year = 10
        End If

        c_Year_record.Items.Add("All Years")

        For i = 0 To earliest_Year
            c_Year_record.Items.Add(current_Year - i)
        Next

        ' A flag of 0 selects "All Years" at index 0. Any other value selects index 1, which is
        ' the current year. The marriage and funeral lists below follow the same rule.
        If Registry_Commitment_Load = 0 Then
            c_Year_record.SelectedIndex = 0
        Else
            c_Year_record.SelectedIndex = 1
        End If

        M_Year_record.Items.Add("All Years")

        For i = 0 To earliest_Year
            M_Year_record.Items.Add(current_Year - i)
        Next

        If Registry_Marriage_Load = 0 Then
            M_Year_record.SelectedIndex = 0
        Else
            M_Year_record.SelectedIndex = 1
        End If

        F_Year_record.Items.Add("All Years")

        For i = 0 To earliest_Year
            F_Year_record.Items.Add(current_Year - i)
        Next

        If Registry_Funeral_Load = 0 Then
            F_Year_record.SelectedIndex = 0
        Else
            F_Year_record.SelectedIndex = 1
        End If
    End Sub


End Class
