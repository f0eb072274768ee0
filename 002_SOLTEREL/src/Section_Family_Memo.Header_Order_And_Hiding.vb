' Orders the sub-header controls of the Family Memo section report and hides or restores its first
' group header. The z-order routine reads the Zorder and status of the entries for the active
' sub-header slot from Startup_Shutdown.Sub_Header_objects. It then restacks Header1 to Header25
' so that a lower Zorder value ends up nearer the front. The Format handler uses
' Startup_Shutdown.Custom_Section_Deactive_Family_Memo to collapse GroupHeader1. While the header
' is collapsed, its height is kept in Group_Height_memory so it can be restored later.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Data.SqlClient

Partial Public Class Section_Family_Memo
    Inherits GrapeCity.ActiveReports.SectionReport


    Public Sub Setup_SectionSub_Header_Detail_Z_Order()

        Try

            ' Despite its name, this ends up holding the largest Zorder among active entries. If
            ' no entry is active it stays at -1, so the restacking loop below never runs.
            Dim minzorder As Integer = -1

            ' Only entries whose status is -1 take part. The first index is the active sub-header
            ' and the second is the slot.
            For i As Integer = 0 To UBound(Startup_Shutdown.Sub_Header_objects, 2) - 1


                If Startup_Shutdown.Sub_Header_objects(Active_Sub, i).status = -1 Then
                    If minzorder < Startup_Shutdown.Sub_Header_objects(Active_Sub, i).Zorder Then
                        minzorder = Startup_Shutdown.Sub_Header_objects(Active_Sub, i).Zorder
                    End If
                End If

            Next

            ' Now place ALWAYS the next layer at the end to bring it to front

            For lop As Integer = minzorder To 0 Step -1

                ' Example: slots 0, 1 and 2 have Zorders 2, 0 and 1. Header1 comes forward at lop
                ' 2, Header3 at lop 1 and Header2 at lop 0. Each BringToFront moves its control on
                ' top, so Header2 finishes frontmost.
                For i As Integer = 0 To UBound(Startup_Shutdown.Sub_Header_objects, 2) - 1


                    If Startup_Shutdown.Sub_Header_objects(Active_Sub, i).status = -1 Then
                        If Startup_Shutdown.Sub_Header_objects(Active_Sub, i).Zorder = lop Then

                            ' Slot i maps to control Header(i+1). Slots above 24 have no control
                            ' and are skipped.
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
                    End If

                Next

            Next


        Catch ex As Exception
            ' Any exception is reported through err under this label and is not rethrown, so a
            ' partial restack can remain.
            err("Custom Report - Section Sub Header Z Order", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Runs each time GroupHeader1 is formatted. It collapses the header while the flag is -1 and
    ''' restores it otherwise.
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format

        If Startup_Shutdown.Custom_Section_Deactive_Family_Memo = -1 Then

            ' The height is saved only when it is non-zero. Repeated Format events on an already
            ' collapsed header therefore do not overwrite the remembered height with 0.
            If GroupHeader1.Height > 0 Then
                Group_Height_memory = GroupHeader1.Height
            End If

            ' Growth is turned off first so that the zero height holds even if the header has
            ' content.
            GroupHeader1.CanGrow = False
            GroupHeader1.Height = 0

        Else

            ' The saved height is restored once and then cleared, so the next collapse captures
            ' the height current at that moment.
            If Group_Height_memory > 0 Then
                GroupHeader1.Height = Group_Height_memory
                Group_Height_memory = 0
            End If

            GroupHeader1.CanGrow = True

        End If

    End Sub

End Class
