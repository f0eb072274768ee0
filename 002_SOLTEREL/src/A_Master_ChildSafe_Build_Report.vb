''' <summary>
''' The ChildSafe build report (900): a person a row from the selection, with the person's details, family,
''' flags, applications, referees, events, incidents and comments (the ChildSafe_Build_* sub reports, which
''' read the row's Report_person_id and the CarePlus tables loaded here).
''' </summary>
Public Class A_Master_ChildSafe_Build_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {0, 1, 2, 21, 25, 26, 27, 28, 29, 30, 31, 32, 33, 34},
                   Function() New ChildSafe_Build_Report_Individual_Details, Function() New ChildSafe_Build_Family_Details,
                   Function() New ChildSafe_Build_Flags, Function() New ChildSafe_Build_Application, Function() New ChildSafe_Build_Referee,
                   Function() New ChildSafe_Build_Event, Function() New ChildSafe_Build_Incident, Function() New ChildSafe_Build_Comment)
    End Sub

    Protected Overrides Sub Open_Tables()
        Load_CarePlus_Data = -1
        Retrieve_Build_Report_Flags(pass6, pass7, pass8) ' the flags ChildSafe_Build_Flags prints
        Retrieve_Build_Report_Compliance() ' the compliance whose records the CarePlus tables load
        MyBase.Open_Tables()
        Load_CarePlus_Data = 0
    End Sub
End Class
