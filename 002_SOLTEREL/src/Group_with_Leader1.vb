''' <summary>
''' Group report with its members' details (106): the group members report (Group_All_Details_with_Personal_Details2: each
''' group of the selection from qry_group_list, its members from qry_group_all through Team_Members_With_Personal_Sub2)
''' under the number the launcher gives it.
''' </summary>
Public Class Group_with_Leader1
    Inherits Group_All_Details_with_Personal_Details2
End Class
