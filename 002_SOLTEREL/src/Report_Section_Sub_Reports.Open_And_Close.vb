' Edits the sub-report section of a custom report on a work page sized from the owning
' Custom_Report form. Load copies the owner's page and work-area geometry, builds the sub list and
' objects, then reselects the stored active sub before loading the setup. Closing writes the
' chosen sub, both check-box options and every active label's position and size back into the
' shared settings.
Partial Public Class Report_Section_Sub_Reports
    Inherits System.Windows.Forms.Form

    Private Current_Selected_Sub_Report As Integer = -2

    ''' <summary>
    ''' Declared with upper bound 80, so each array holds 81 slots, indexed 0 to 80.
    ''' </summary>
    Dim Object_start(80) As Report_Section_Sub_Header.Dimensions
    Dim Object_original(80) As Report_Section_Sub_Header.Dimensions
    Dim ObjectArray(80) As Label

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Report_Sub_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim argerror As String
        Try

            Custom.Subs_Section_Active = CommonClass.ListItemD(Available_subs, Available_subs.SelectedIndex)
            Custom.Subs_Section_Activate_only_if_data = If_Data_Exists.Checked
            Custom.Subs_Section_Ignore_Family_record = Ignore_Family.Checked

            ' Only slots whose status is True take the label's geometry back; other slots keep
            ' their stored values.
            For t = 0 To UBound(ObjectArray)
                If Sub_Section_Objects(t).status = True Then
                    Sub_Section_Objects(t).Top = ObjectArray(t).Top
                    Sub_Section_Objects(t).Left = ObjectArray(t).Left
                    Sub_Section_Objects(t).Height = ObjectArray(t).Height
                    Sub_Section_Objects(t).width = ObjectArray(t).Width
                End If
            Next
            Me.Dispose()

        Catch ex As Exception
            argerror = ""
            err("Custom Report Sub closing", ex, argerror, 0)
        End Try
    End Sub

    Private Sub Report_Sub_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim argerror As String
        Try
            Current_Sub_Active = -1

            ' The owner must be a Custom_Report; otherwise the cast or member access throws and
            ' the Catch reports it.
            Me.Work_page.Width = CType(Owner, Custom_Report).Work_page.Width
            Me.Work_page.Height = CType(Owner, Custom_Report).Work_page.Height


            ' Lines up with the owner's Objects104 column, e.g. Objects104.Left 20 plus owner
            ' Work_Area.Left 100 gives 120.
            Me.Work_Area.Left = CType(Owner, Custom_Report).Objects104.Left + CType(Owner, Custom_Report).Work_Area.Left
            Me.Work_Area.Top = CType(Owner, Custom_Report).Work_Area.Top
            Me.Work_Area.Width = CType(Owner, Custom_Report).Objects104.Width
            Me.Work_Area.Height = CType(Owner, Custom_Report).Work_Area.Height

            Set_Custom_Scroll_Bars(Me.V_Scroll, Me.H_Scroll, Me.Ruler, Me.Work_page)
            ' Runs after Set_Custom_Scroll_Bars, adding 100 to the range it computed.
            Me.V_Scroll.Maximum = Me.V_Scroll.Maximum + 100
            LoadHelp(Me)

            ' ReDim without Preserve clears any values from an earlier load.
            ReDim Object_start(80)

            ReDim Second_Level_Background_Colour_Memory(80)

            Setup_sub_list()
            setup_objects()

            loading_first_time = True
            ' If several entries match, the last one stays selected; if none matches, the
            ' selection is left unchanged.
            For t = 0 To Available_subs.Items.Count - 1
                If Custom.Subs_Section_Active = CommonClass.ListItemD(Available_subs, t) Then
                    Available_subs.SelectedIndex = t
                End If
            Next
            loading_first_time = False

            Load_In_Setup()
            Work_out_Special_Objects_positions(1)

        Catch ex As Exception
            argerror = ""
            err("Custom Report Sub load", ex, argerror, 0)
        End Try
    End Sub

End Class
