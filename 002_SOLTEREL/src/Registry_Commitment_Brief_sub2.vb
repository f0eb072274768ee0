' Fills one brief detail block of commitment facts for a single record in a subreport. FetchData
' reads ids and plain values from DB_Family_View_Single for the record keyed by pass1, and
' resolves each id to display text through tables A to D of DtsetMV0. It stores every result in
' class fields, which Detail1_Format then copies into the labels. ReportStart resets the pass
' counter, so on each run only the first detail format writes to the controls.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Public Class Registry_Commitment_Brief_sub2

    ''' <summary>
    ''' Counts Detail1 format passes since ReportStart; 1 marks the first pass, the only one that
    ''' fills the labels.
    ''' </summary>
    Dim pos As Integer
    Dim cmit As String
    Dim c_com As String
    Dim c_location As String
    Dim c_officiating As String
    Dim sponsor1_t As String
    Dim sponsor2_t As String
    Dim certificate As String
    Dim N_prefer As String
    Dim N_Other As String
    Dim N_Title As String
    Dim Birth As String
    Dim Birth_Place As String
    Dim phone As String
    Dim mobile As String
    Dim email As String
    Dim Commitment_date As String
    Dim sponsor1 As String
    Dim sponsor2 As String
    Dim c_notes As String
    Dim Addr As String
    Dim link_family As String
    ''' <summary>
    ''' Writes the values gathered in FetchData to the controls, and shows or hides each caption
    ''' label depending on whether its value is present.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        pos = pos + 1
        ' The first format raises pos from 0 to 1 and falls through to fill the labels. A second
        ' format makes pos 2, clears the stored values and returns without changing any control.
        If pos > 1 Then
            c_com = ""
            c_location = ""
            c_officiating = ""
            sponsor1_t = ""
            sponsor2_t = ""
            certificate = ""
            phone = ""
            mobile = ""
            email = ""
            Commitment_date = ""
            sponsor1 = ""
            sponsor2 = ""
            Exit Sub
        End If
        ' Each value follows the same rule: non-empty text is shown with its caption visible,
        ' while empty text blanks the value label and hides the caption.
        If Len(Commitment_date) > 0 Then
            committ_date_label.Text = Commitment_date
            Label14.Visible = True
        Else
            committ_date_label.Text = ""
            Label14.Visible = False
        End If
        If Len(certificate) > 0 Then
            certificate_label.Text = certificate
            Label16.Visible = True
        Else
            certificate_label.Text = ""
            Label16.Visible = False
        End If
        If Len(phone) > 0 Then
            phone_label.Text = phone
            Label11.Visible = True
        Else
            phone_label.Text = ""
            Label11.Visible = False
        End If
        If Len(mobile) > 0 Then
            mobile_label.Text = mobile
            Label12.Visible = True
        Else
            mobile_label.Text = ""
            Label12.Visible = False
        End If
        If Len(email) > 0 Then
            Email_label.Text = email
            Label13.Visible = True
        Else
            Email_label.Text = ""
            Label13.Visible = False
        End If
        ' The description is the sponsor type text plus a colon, so type "X" gives "X:". Both
        ' labels stay blank when there is no sponsor name, even if a type was found.
        If Len(sponsor2) > 0 Then
            Sponsor2_Label.Text = sponsor2
            Sponsor2_Desc.Text = sponsor2_t & ":"
        Else
            Sponsor2_Label.Text = ""
            Sponsor2_Desc.Text = ""
        End If
        If Len(sponsor1) > 0 Then
            Sponsor1_Label.Text = sponsor1
            Sponsor1_Desc.Text = sponsor1_t & ":"
        Else
            Sponsor1_Label.Text = ""
            Sponsor1_Desc.Text = ""
        End If
        If Len(c_officiating) > 0 Then
            Officiating_Label.Text = c_officiating
            Label3.Visible = True
        Else
            Officiating_Label.Text = ""
            Label3.Visible = False
        End If
        If Len(c_location) > 0 Then
            Location_label.Text = c_location
            Label2.Visible = True
        Else
            Location_label.Text = ""
            Label2.Visible = False
        End If
        If Len(c_com) > 0 Then
            Commitment_Label.Text = c_com
            Label1.Visible = True
        Else
            Commitment_Label.Text = ""
            Label1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each lookup reads an id from the single-record view and selects rows with that id from a
    ''' DtsetMV0 table. Only the first matching row's text is used.
    ''' </summary>
    Private Sub Registry_Commitment_Brief_sub2_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim Tablename As String = "A"
        Dim t2 As Integer = DB_Family_View_Single.ViewSV("Commitment_Type", pass1)
        Dim rows As Object = DtsetMV0.Tables(Tablename).Select("Commitment_id=" & t2)
        ' When no row matches, the field is set to an empty string, which later hides its caption
        ' in Detail1_Format.
        If rows.length > 0 Then
            c_com = DB_Common.Vrow(rows(0)("Commitment"))
        Else
            c_com = ""
        End If

        Tablename = "B"
        t2 = DB_Family_View_Single.ViewSV("Location_id", pass1)
        rows = DtsetMV0.Tables(Tablename).Select("Location_id=" & t2)
        If rows.length > 0 Then
            c_location = DB_Common.Vrow(rows(0)("Location"))
        Else
            c_location = ""
        End If

        Tablename = "C"
        t2 = DB_Family_View_Single.ViewSV("Officating_id", pass1)
        rows = DtsetMV0.Tables(Tablename).Select("Officiating_id=" & t2)
        If rows.length > 0 Then
            c_officiating = DB_Common.Vrow(rows(0)("Officiating"))
        Else
            c_officiating = ""
        End If

        Tablename = "D"
        t2 = DB_Family_View_Single.ViewSV("Sponsor1_id", pass1)
        rows = DtsetMV0.Tables(Tablename).Select("Sponsor_id=" & t2)
        If rows.length > 0 Then
            sponsor1_t = DB_Common.Vrow(rows(0)("Sponsor"))
        Else
            sponsor1_t = ""
        End If

        ' Both sponsor slots resolve their type from the same table D, each with its own id.
        Tablename = "D"
        t2 = DB_Family_View_Single.ViewSV("Sponsor2_id", pass1)
        rows = DtsetMV0.Tables(Tablename).Select("Sponsor_id=" & t2)
        If rows.length > 0 Then
            sponsor2_t = DB_Common.Vrow(rows(0)("Sponsor"))
        Else
            sponsor2_t = ""
        End If

        ' These values are stored as read, apart from the commitment date, which goes through
        ' Common_Dates.Date_Short_Time before Detail1_Format tests its length.
        certificate = DB_Family_View_Single.ViewSV("Certificate_Number", pass1)
        phone = DB_Family_View_Single.ViewSV("Phone", pass1)
        mobile = DB_Family_View_Single.ViewSV("Mobile", pass1)
        email = DB_Family_View_Single.ViewSV("Email", pass1)
        Commitment_date = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("Commitment_Date", pass1))
        sponsor1 = DB_Family_View_Single.ViewSV("Sponsor1", pass1)
        sponsor2 = DB_Family_View_Single.ViewSV("Sponsor2", pass1)

    End Sub

    ''' <summary>
    ''' Resetting pos here lets the next run of the subreport fill its labels again on the first
    ''' detail format.
    ''' </summary>
    Private Sub Registry_Commitment_Brief_sub2_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        pos = 0
    End Sub

End Class
