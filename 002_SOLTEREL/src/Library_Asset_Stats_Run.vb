Public Class Library_Asset_Stats_Run
    Private Sub Library_Asset_Stats_Run_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes
    End Sub
    Sub New()

        Common_Scaling.Scale_Mode_Auto_Set(Me) 'prevents default scaling for forms and fonts

        ' This call is required by the designer.
        InitializeComponent()

        Common_Scaling.Scale_Mode_Rescale_Set(Me) 'prevents default scaling for forms and fonts
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Library_Asset_Stats_Run_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


    End Sub

    Private Sub Library_Asset_Stats_Run_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            'build
            Master_Table.Columns.Clear()
            Master_Table.Reset()
            Master_Table.Columns.Add("Borrowed", GetType(Int32))
            Master_Table.Columns.Add("ID", GetType(Int32))
            Master_Table.Columns.Add("Title", GetType(String))

            Dim Index2 As Integer
            OpenSV("SELECT * FROM [tbl_library_asset]" & library_filter & ";")
            OpenSV3("SELECT * FROM [tbl_library_asset] ;")
            OpenSV4("SELECT * FROM [tbl_library_duplicate] ;") 'get duplicates for checking on asset count

            If Len(library_catagory_filter) > 0 Then
                OpenSV5("SELECT * FROM [tbl_library_asset_catagory] WHERE " & library_catagory_filter & ";")
            End If

            'count 
            If MaxRowSV > -1 Then

                ProgressBar.Maximum = MaxRowSV
            End If

            Dim index As Integer
            For index = 0 To MaxRowSV

                ProgressBar.Value = index
                ProgressBar.Refresh()

                Dim Count As Integer = 0
                Dim ID As Integer = ViewSV("Asset_id", index)
                If Len(library_catagory_filter) > 0 Then
                    Dim row1x = LRow5("asset_id=" & ID)
                    If row1x.length = 0 Then
                        GoTo 10
                    End If
                End If

                Count = ViewSV("borrowed_amount", index)

                If pass3 = -1 Then
                    Dim Duplicate_Asset_ID As String = ""
                    Dim SearchString As String = ""
                    Dim Asset_Unique As String = ""
                    Find_Duplicate_Assets_Load(Duplicate_Asset_ID, ID, SearchString, Index2, Asset_Unique)

                    'next check for duplicates

                    If Len(SearchString) > 0 Then
                        Dim rows3 As DataRow() = Dtset_S_V3.Tables(0).Select(SearchString)
                        For Each row3 As DataRow In rows3
                            Count += Mrow(row3, "borrowed_amount")
                        Next 'row3

                    End If
                End If

                Dim Title As String = ViewSV("Title", index)
                Master_Table.Rows.Add(Count, ID, Title)

10:
            Next


            Close() ' Mono fails a dialog disposed in Shown
        Catch ex As Exception
            Dim mes As String = ""
            err("Library Assets Stats Run", ex, mes, 0)

            Close() ' Mono fails a dialog disposed in Shown
        End Try
    End Sub
End Class
