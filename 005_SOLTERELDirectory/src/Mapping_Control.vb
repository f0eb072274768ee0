' Shows one family's postal address from the directory data file and opens that address as a
' search on a web map in the default browser. Load takes the family record number from the shared
' pass2 value and closes the form when it is zero. Shown then reads the default country and state
' from Mapping.dat, running the Mapping_Setup dialog until a country is stored, and reads the
' family's record from Family_Details.dat. The address parts are kept in form fields, so the map
' button builds its query from whatever Shown filled in.
Imports System.IO
Public Class Mapping_Control

    ''' <summary>
    ''' Record number of the family in Family_Details.dat; zero means no family was chosen.
    ''' </summary>
    Dim family_File As Integer
    Dim Family_Name As String
    ''' <summary>
    ''' Default country and state read from Mapping.dat, used when the family record leaves those
    ''' fields blank.
    ''' </summary>
    Dim Map_country As String
    Dim Map_State As String

    ''' <summary>
    ''' Address parts filled by Shown and read again by Btn_Map_Click; a part left unset stays
    ''' Nothing, which Len treats as length zero.
    ''' </summary>
    Dim street As String
    Dim street2 As String
    Dim state As String
    Dim country As String
    Dim surname As String
    Dim name1 As String
    Dim name2 As String
    Dim suburb As String
    Dim postcode As String

    Private Sub Mapping_Control_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Load and Shown close it, and ShowDialog fails on a form disposed there
    End Sub
    Private Sub Mapping_Control_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub

    Public Sub New()

        Common_Scaling.Scale_Mode_Auto_Set(Me)


        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Mapping_Control_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Try
            ' The caller puts the record number in pass2 before showing this form.
            family_File = pass2
            Dim station As String = PassA

            If family_File = 0 Then

                MsgBox("No details exists to show the map for this family file", MsgBoxStyle.Information, Pc)
                Close()

            End If


        Catch ex As Exception

            Dim em As String = ""
            err("mapping config load", ex, em, 0)

        End Try

    End Sub

    Private Sub Mapping_Control_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown

        Dim step_routine As Integer

        Try

phone_reload:

            step_routine = 60

            ' Mapping.dat holds the default country on its first line and the default state on its
            ' second.
            If File.Exists(path & "Mapping.dat") Then

                Dim entryFile As New StreamReader(path & "Mapping.dat")

                Map_country = Trim(entryFile.ReadLine)
                Map_State = Trim(entryFile.ReadLine)
                entryFile.Close()
                entryFile.Dispose()

            Else

config_map_reload:

                step_routine = 100

                ' ShowDialog blocks until the setup dialog closes, and a pass1 of -1 afterwards is
                ' treated as a cancel, which closes this form too.
                Mapping_Setup.ShowDialog()

                If pass1 = -1 Then

                    Close()
                    Exit Sub

                End If

                ' After setup, the code jumps back to read Mapping.dat again, so the new defaults
                ' are loaded from the file.
                GoTo phone_reload

            End If

            ' A blank stored country sends the user back to setup, so the code keeps looping until
            ' a country is saved or setup is cancelled.
            If Len(Map_country) = 0 Then

                GoTo config_map_reload

            End If

            Dim mapping_file As String = Data_path & "Family_Details.dat"

            If File.Exists(mapping_file) = False Then

                MsgBox("Currently no data exists within this Directory Program." & Carriage_R_D & "An import file can be obtained from the church office." & Carriage_R_D & "The Pastoral Care Directory program is free to distribute to everyone within the church that has purchased Pastoral Care", MsgBoxStyle.Information, Pc)

                Close()
                Exit Sub

            End If

            ' In random mode, FileGet reads fixed-length slots, so the record length has to match
            ' the length the file was written with.
            FileOpen(1, mapping_file, OpenMode.Random, OpenAccess.Read, , Len(Fm_Details) + 420)

            ' In random mode, record numbers start at 1, so family_File picks the slot directly.
            FileGet(1, Fm_Details, family_File)


name1 = ChkD(Fm_Details.F_Name1)
name2 = ChkD(Fm_Details.F_Name2)
surname = Trim(Fm_Details.F_Surname)

' Each field is copied only when it is not blank after ChkD, so an empty record field leaves the
' form field unset.
If Len(ChkD(Fm_Details.F_Address1)) > 0 Then street = ChkD(Fm_Details.F_Address1)
If Len(ChkD(Fm_Details.F_Address2)) > 0 Then street2 = ChkD(Fm_Details.F_Address2)
If Len(ChkD(Fm_Details.F_suburb)) > 0 Then suburb = ChkD(Fm_Details.F_suburb)
If Len(ChkD(Fm_Details.F_postcode)) > 0 Then postcode = ChkD(Fm_Details.F_postcode)
If Len(ChkD(Fm_Details.F_state)) > 0 Then state = ChkD(Fm_Details.F_state)
If Len(ChkD(Fm_Details.F_country)) > 0 Then country = ChkD(Fm_Details.F_country)

            ' The Mapping.dat defaults fill in only a missing country or state.
            If Len(country) = 0 Then country = Map_country
            If Len(state) = 0 Then state = Map_State

            Dim address As String

            ' With a second name, the heading becomes, for example, "Smith John && Ann"; without
            ' one it is "Smith John".
            If Len(name2) > 0 Then
                address = surname & " " & name1 & " && " & name2 & Carriage_R
            Else

                address = surname & " " & name1 & Carriage_R

            End If

            address = address & street & Carriage_R

            If Len(street2) > 0 Then address = address & street2 & Carriage_R

            address = address & suburb & " " & postcode & Carriage_R

            address = address & state & Carriage_R

            address = address & country & Carriage_R

            Current_address.Text = address

            FileClose(1)

        Catch ex As Exception

            FileClose(1)
            Dim em As String = ""
            err("mapping config shown", ex, em, 0)

        End Try

    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click

        Me.Close()

    End Sub
    Private Sub btn_Help_Click(sender As Object, e As System.EventArgs)

        LoadHelpButton(Me.Tag)

    End Sub

    ''' <summary>
    ''' Checks that a street and a suburb are present, builds a map search query from the stored
    ''' address parts, and opens it in the default browser.
    ''' </summary>
    Private Sub Btn_Map_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Map.Click
        Dim address As String

        Dim test_version As Integer
        Dim test_option As Integer
        Dim eval As Integer

        Try

            address = ""

            If test_version = 8 Then

                MsgBox("As the program is currently in training mode Pastoral Care is now going to load a map to a specific address rather than an address of a person on file", MsgBoxStyle.Information, Pc)
                test_option = -1
            ElseIf eval = -1 Then
                MsgBox("As the program is currently in evaluation mode Pastoral Care is now going to load a map to a specific address rather than an address of a person on file", MsgBoxStyle.Information, Pc)
                test_option = -1
            End If

            If test_option = -1 Then
                street = "1 Sample Street"
                street2 = ""
                suburb = "Sampleton"
                postcode = "3999"
                state = "Victoria"
                country = "Australia"
            End If


            ' A street and a suburb are both required; without either, no map is opened.
            If Len(street) = 0 Then
                MsgBox("A street name and number needs to be entered for this family before a map can be displayed of the area", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Len(suburb) = 0 Then
                MsgBox("A suburb needs to be entered for this family before a map can be displayed of the area", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Dim line As String
            ' The country check ignores case, so "New Zealand" and "NEW ZEALAND" both choose the
            ' New Zealand map site.
            If UCase(country) = "NEW ZEALAND" Then
                line = "http://maps.google.co.nz/maps?f=q&hl=en"
            Else
                line = "http://maps.google.com.au/maps?f=q&hl=en"
            End If

            ' Each checked display option adds its own t parameter, which sets the map type.
            If Display1.Checked = True Then
                line = line & "&t=m"
            End If

            If Display2.Checked = True Then
                line = line & "&t=k"
            End If

            If Display3.Checked = True Then
                line = line & "&t=h"
            End If

            line = line & "&q="

            ' UrlEncode turns spaces into "+", and each part is joined with "+". For example,
            ' street "1 High St" and suburb "Kew" give "+1+High+St+Kew" at this stage.
            If Len(street) > 0 Then
                address = address & "+" & System.Net.WebUtility.UrlEncode(street)
            End If

            If Len(street2) > 0 Then
                address = address & "+" & System.Net.WebUtility.UrlEncode(street2)
            End If

            If Len(suburb) > 0 Then
                address = address & "+" & System.Net.WebUtility.UrlEncode(suburb)
            End If

            If Len(postcode) > 0 Then
                address = address & "+" & System.Net.WebUtility.UrlEncode(postcode)
            End If

            If Len(state) > 0 Then
                address = address & "+" & System.Net.WebUtility.UrlEncode(state)
            End If

            If Len(country) > 0 Then
                address = address & "+" & System.Net.WebUtility.UrlEncode(country)
            End If

            ' Drops the leading "+" left by the first part, so the example becomes
            ' "1+High+St+Kew".
            If Left1(address, 1) = "+" Then
                address = Right1(address, Len(address) - 1)
            End If

            line = line & address

            line = Replace(line, " ", "+")

            ' A failure to open the browser restores the cursor and shows a message.
            Try
                CursorBusy()
                ' Passing a URL to Process.Start opens it with the system's default handler,
                ' normally the web browser.
                Process.Start(line)
                CursorFree()

            Catch ex As Exception
                CursorFree()
                MsgBox("The map could not be opened in the web browser", MsgBoxStyle.Information, Pc)
            End Try

        Catch ex As Exception

            Dim em As String = ""
            err("mapping load map", ex, em, 0)

        End Try

    End Sub


End Class
