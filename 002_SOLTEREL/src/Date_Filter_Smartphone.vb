''' <summary>
''' Lets the user pick which of four date ranges (in, Fm, visit, event) to filter by; each range has
''' a check box that enables its own From/To pickers and label. On load the form is centred, and
''' each range's panel is enabled only when its pass flag is True: pass1 for visit, pass2 for in,
''' pass3 for Fm and pass4 for events. OK records in the shared Manual_Dates_Active whether any box
''' is checked, then closes the form.
''' </summary>
Public Class Date_Filter_Smartphone
    ''' <summary>
    ''' Set True by Load so that the Shown handler closes the form; Shown clears it first, so it
    ''' acts once.
    ''' </summary>
    Dim dont_adjust As Int32

    Private Sub Btn_ok_Click(sender As System.Object, e As System.EventArgs) Handles Btn_ok.Click
        ' Reset first so that leaving all four boxes unchecked turns manual date filtering off.
        Manual_Dates_Active = 0
        If Date_filtering_in.Checked Then
            Manual_Dates_Active = True
        End If
        If Date_filtering_Fm.Checked Then
            Manual_Dates_Active = True
        End If
        If Date_filtering_visit.Checked Then
            Manual_Dates_Active = True
        End If
        If Date_filtering_event.Checked Then
            Manual_Dates_Active = True
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' This handler and the next three tie each check box to its own range controls; unchecking a
    ''' box greys out its pickers but keeps their values.
    ''' </summary>
    Private Sub Date_filtering_in_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Date_filtering_in.CheckedChanged
        If Date_filtering_in.Checked Then
            Date_From1.Enabled = True
            Date_To1.Enabled = True
            Label2.Enabled = True
        Else
            Date_From1.Enabled = False
            Date_To1.Enabled = False
            Label2.Enabled = False
        End If
    End Sub

    Private Sub Date_filtering_Fm_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Date_filtering_Fm.CheckedChanged
        If Date_filtering_Fm.Checked Then
            Date_From2.Enabled = True
            Date_To2.Enabled = True
            Label3.Enabled = True
        Else
            Date_From2.Enabled = False
            Date_To2.Enabled = False
            Label3.Enabled = False
        End If
    End Sub

    Private Sub Date_filtering_event_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Date_filtering_event.CheckedChanged
        If Date_filtering_event.Checked Then
            Date_From3.Enabled = True
            Date_To3.Enabled = True
            Label6.Enabled = True
        Else
            Date_From3.Enabled = False
            Date_To3.Enabled = False
            Label6.Enabled = False
        End If
    End Sub


    Private Sub Date_filtering_visit_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Date_filtering_visit.CheckedChanged
        If Date_filtering_visit.Checked Then
            Date_From4.Enabled = True
            Date_To4.Enabled = True
            Label4.Enabled = True
        Else
            Date_From4.Enabled = False
            Date_To4.Enabled = False
            Label4.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The two scaling helpers bracket InitializeComponent: one runs before the controls exist and
    ''' one after.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Pre_Flight_Manual_Report_Date_Filter_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim SOLTEREL_Entry As Integer
        If SOLTEREL_Entry = True Then
            SOLTEREL_Entry = False

            Me.Left = Me.Width * 10  ' get off screen until needed
            dont_adjust = True
        Else
            ' Centres the form, then raises it 20 pixels; for example, a 1080-high screen and a
            ' 400-high form give Top = 320.
            Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
            Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2 - 20
        End If

        If pass1 = True Then visit_panel.Enabled = True Else visit_panel.Enabled = False
        If pass2 = True Then in_panel.Enabled = True Else in_panel.Enabled = False
        If pass3 = True Then fm_panel.Enabled = True Else fm_panel.Enabled = False
        If pass4 = True Then events_panel.Enabled = True Else events_panel.Enabled = False
    End Sub

    Private Sub Date_Filter_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Reached only when Load set the flag; the flag is reset before Close so it does not fire
        ' again.
        If dont_adjust = True Then
            dont_adjust = 0
            Me.Close()

            Exit Sub
        End If
    End Sub
End Class
