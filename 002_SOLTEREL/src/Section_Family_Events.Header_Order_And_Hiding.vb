' Hides or restores the family events group header and sets the stacking order of up to 25
' sub-header controls. The Format handler collapses GroupHeader1 to zero height while
' Custom_Section_Deactive_Family_Events is True, keeping the old height in Group_Height_memory so
' a later Format with the flag False can put it back. Setup_SectionSub_Header_Detail_Z_Order reads
' row Active_Sub of Sub_Header_objects and brings active headers to the front from the highest
' Zorder down.
Imports System.Net.Mail
Imports Microsoft.Win32
Imports MailBee
Imports TXSpell
Imports System.Security.Permissions
Imports System.Security.AccessControl

Partial Public Class Section_Family_Events
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Sections Events"

#Region "Sections Format Event"

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        If Custom_Section_Deactive_Family_Events = True Then
            ' Only a nonzero height is saved, so repeated hidden formats never overwrite the
            ' stored height with 0.
            If GroupHeader1.Height > 0 Then Group_Height_memory = GroupHeader1.Height
            ' CanGrow is turned off together with the zero height so that content cannot stretch
            ' the hidden header open again.
            GroupHeader1.CanGrow = False
            GroupHeader1.Height = 0
        Else
            ' Zero means nothing is stored; clearing it after restoring lets the next hide save a
            ' fresh height.
            If Group_Height_memory > 0 Then
                GroupHeader1.Height = Group_Height_memory
                Group_Height_memory = 0
            End If
            GroupHeader1.CanGrow = True
        End If
    End Sub
    
#End Region


#End Region

#Region "Sections Sub Events"

    Public Sub Setup_SectionSub_Header_Detail_Z_Order()


        Try
            Dim mymax, Z_order As Integer
            ' Starting at -1 means that if no object is active the descending loop below runs zero
            ' times.
            mymax = -1
            For i As Integer = 0 To UBound(Sub_Header_objects, 2) - 1 Step 1
                If Sub_Header_objects(Active_Sub, i).status = True Then
                    If mymax < Sub_Header_objects(Active_Sub, i).Zorder Then mymax = Sub_Header_objects(Active_Sub, i).Zorder
                End If
            Next i
            ' Each BringToFront lifts a control above all earlier ones, so Zorder 0 ends on top;
            ' with Zorders 2, 0, 1 on Header1 to Header3, the order raised is Header1, Header3,
            ' Header2, leaving Header2 topmost.
            For Z_order = mymax To 0 Step -1
                For i As Integer = 0 To UBound(Sub_Header_objects, 2) - 1 Step 1
                    ' Objects sharing a Zorder are raised in index order, so the higher index ends
                    ' above.
                    If Sub_Header_objects(Active_Sub, i).status = True AndAlso Sub_Header_objects(Active_Sub, i).Zorder = Z_order Then
                        ' Column i maps to Header(i+1); any index past 24 matches no case and is
                        ' skipped.
                        Select Case i
                            Case 0
                                Header1.BringToFront()
                            Case 1
                                Header2.BringToFront()
                            Case 2
                                Header3.BringToFront()
                            Case 3
                                Header4.BringToFront()
                            Case 4
                                Header5.BringToFront()
                            Case 5
                                Header6.BringToFront()
                            Case 6
                                Header7.BringToFront()
                            Case 7
                                Header8.BringToFront()
                            Case 8
                                Header9.BringToFront()
                            Case 9
                                Header10.BringToFront()
                            Case 10
                                Header11.BringToFront()
                            Case 11
                                Header12.BringToFront()
                            Case 12
                                Header13.BringToFront()
                            Case 13
                                Header14.BringToFront()
                            Case 14
                                Header15.BringToFront()
                            Case 15
                                Header16.BringToFront()
                            Case 16
                                Header17.BringToFront()
                            Case 17
                                Header18.BringToFront()
                            Case 18
                                Header19.BringToFront()
                            Case 19
                                Header20.BringToFront()
                            Case 20
                                Header21.BringToFront()
                            Case 21
                                Header22.BringToFront()
                            Case 22
                                Header23.BringToFront()
                            Case 23
                                Header24.BringToFront()
                            Case 24
                                Header25.BringToFront()
                        End Select
                    End If
                Next i
            Next Z_order
        Catch ex As Exception
            ' Any exception goes to err with this caption, and the headers not yet raised keep
            ' their previous order.
            err("Custom Report - Section Sub Header Z Order", ex, "", 0)
        End Try

    End Sub

#End Region

End Class
