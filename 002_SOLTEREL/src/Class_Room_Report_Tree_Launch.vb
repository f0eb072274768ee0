' Turns the number in Selected_report_To_run into a new ActiveReports SectionReport instance,
' handed back through a ByRef parameter. load_Class_Room_Report first resets two shared values,
' then either takes the custom letter branch or picks a report class by number. Several numbers
' from different categories share one report class.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Extensibility
Imports System.ServiceProcess
Module Class_Room_Report_Tree_Launch

    ''' <summary>
    ''' Report_Viewer2 is ByRef, so the caller's variable is replaced with the new report. There is
    ''' no Case Else, so a number without a matching Case leaves the caller's variable holding
    ''' whatever it held before the call.
    ''' </summary>
    Public Sub load_Class_Room_Report(ByRef Report_Viewer2 As SectionReport)
        ' ReDim without Preserve allocates a fresh 51-element array (indices 0 to 50) with every
        ' element at its default, discarding earlier contents. This and the reset below run on
        ' every call, including the custom letter branch.
        ReDim Table_Switch(50)
        alpha_position_memory = ""
        ' Custom_Report_type 5 takes priority over Selected_report_To_run: the custom letter
        ' report is created and the Select is never reached.
        If Custom_Report_type = 5 Then
            Report_Viewer2 = New Custom_Letter_Class_Report
            Exit Sub
        End If
        Select Case Selected_report_To_run
            Case 1501

                Report_Viewer2 = New Students_Detail_Report
            Case 1503

                Report_Viewer2 = New Students_Records_Report
            Case 1606

                Report_Viewer2 = New Students_Alerts
            Case 1576

                Report_Viewer2 = New Students_Records_Status_Report
            Case 1502

                Report_Viewer2 = New Students_Portrait_1
            Case 1562

                Report_Viewer2 = New Students_Portrait_2
            Case 1572

                Report_Viewer2 = New Students_Portrait_3
            Case 1521

                Report_Viewer2 = New Pickup_Detail_Report
            Case 1522

                Report_Viewer2 = New Pickup_Portrait_1
            Case 1523

                Report_Viewer2 = New Pickup_PIN_Report
            Case 1565

                Report_Viewer2 = New Pickup_Portrait_2
            Case 1573

                Report_Viewer2 = New Pickup_Portrait_3
            Case 1541

                Report_Viewer2 = New Teachers_Detail_Report
            Case 1542

                Report_Viewer2 = New Teacher_Portrait_1
            Case 1568

                Report_Viewer2 = New Teacher_Portrait_2
            Case 1574

                Report_Viewer2 = New Teacher_Portrait_3
            Case 1560

                Report_Viewer2 = New Class_Detail_Report
            Case 1561

                Report_Viewer2 = New Class_Portrait_1
            Case 1571

                Report_Viewer2 = New Class_Portrait_2
            Case 1575

                Report_Viewer2 = New Class_Portrait_3
            ' One label report serves all three categories. 1563, 1566 and 1569 are the Mailing
            ' Label leaves under Students, Pickups and Teachers, and 1564, 1567 and 1570 are the
            ' Name Tag leaves.
            Case 1563, 1566, 1569

                Report_Viewer2 = New Class_Room_Mailing_Label
            Case 1564, 1567, 1570

                Report_Viewer2 = New Class_Room_Name_Tag_Label
            ' Check lists share seventeen report classes across three number ranges: Students
            ' 1504-1520, Pickups 1524-1540 and Teachers 1543-1559. The class suffix is the number
            ' minus 1503, 1523 or 1542 respectively. For example, 1510, 1530 and 1549 all give 7,
            ' hence Class_Check_List_07.
            Case 1504, 1524, 1543

                Report_Viewer2 = New Class_Check_List_01
            Case 1505, 1525, 1544

                Report_Viewer2 = New Class_Check_List_02
            Case 1506, 1526, 1545

                Report_Viewer2 = New Class_Check_List_03
            Case 1507, 1527, 1546

                Report_Viewer2 = New Class_Check_List_04
            Case 1508, 1528, 1547

                Report_Viewer2 = New Class_Check_List_05
            Case 1509, 1529, 1548

                Report_Viewer2 = New Class_Check_List_06
            Case 1510, 1530, 1549

                Report_Viewer2 = New Class_Check_List_07
            Case 1511, 1531, 1550

                Report_Viewer2 = New Class_Check_List_08
            Case 1512, 1532, 1551

                Report_Viewer2 = New Class_Check_List_09
            Case 1513, 1533, 1552

                Report_Viewer2 = New Class_Check_List_10
            Case 1514, 1534, 1553

                Report_Viewer2 = New Class_Check_List_11
            Case 1515, 1535, 1554

                Report_Viewer2 = New Class_Check_List_12
            Case 1516, 1536, 1555

                Report_Viewer2 = New Class_Check_List_13
            Case 1517, 1537, 1556

                Report_Viewer2 = New Class_Check_List_14
            Case 1518, 1538, 1557

                Report_Viewer2 = New Class_Check_List_15
            Case 1519, 1539, 1558

                Report_Viewer2 = New Class_Check_List_16
            Case 1520, 1540, 1559

                Report_Viewer2 = New Class_Check_List_17
            ' Student barcodes start at 1582 and pickup barcodes at 1594, twelve apart, so each
            ' Case pairs a student number n with n + 12.
            Case 1582, 1594

                Report_Viewer2 = New Class_BarCode_01
            Case 1583, 1595

                Report_Viewer2 = New Class_BarCode_02
            Case 1584, 1596

                Report_Viewer2 = New Class_BarCode_03
            Case 1585, 1597

                Report_Viewer2 = New Class_BarCode_04
            Case 1586, 1598

                Report_Viewer2 = New Class_BarCode_05
            Case 1587, 1599

                Report_Viewer2 = New Class_BarCode_06
            Case 1588, 1600

                Report_Viewer2 = New Class_BarCode_07
            ' Both 1589/1601 and 1590/1602 create Class_BarCode_08. From 1590 on, the suffix is
            ' therefore the student number minus 1582 rather than minus 1581, so 1593 gives 11.
            Case 1589, 1601

                Report_Viewer2 = New Class_BarCode_08
            Case 1590, 1602

                Report_Viewer2 = New Class_BarCode_08
            Case 1591, 1603

                Report_Viewer2 = New Class_BarCode_09
            Case 1592, 1604

                Report_Viewer2 = New Class_BarCode_10
            Case 1593, 1605

                Report_Viewer2 = New Class_BarCode_11
            Case 1577

                Report_Viewer2 = New Class_Statisitics_Report
            Case 1578

                Report_Viewer2 = New Students_Records_Statistics_Report
            Case 1579

                Report_Viewer2 = New Students_Records_Statistics_Report2
            Case 1580

                Report_Viewer2 = New Pickup_Projector_Report
            ' 1581, 1607 and 1608 are the cross-reference leaves Student \ Pickup, Pickup \
            ' Student and Teacher / Student.
            Case 1581

                Report_Viewer2 = New A_Students_Pickup_Report
            Case 1607

                Report_Viewer2 = New A_Pickup_Student_Report
            Case 1608

                Report_Viewer2 = New A_Teacher_Student_Report
            Case 1609

                Report_Viewer2 = New Class_Total_Report
            Case 1610

                Report_Viewer2 = New Class_Birth_Date_Stats1
            Case 1611

                Report_Viewer2 = New Class_Birth_Date_Stats2
        End Select
    End Sub

End Module
