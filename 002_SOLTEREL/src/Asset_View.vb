' Shows the stored details of one asset in read-only fields. On load, the form queries the
' category, status and location setup tables, then the asset row whose id is in pass1. It turns
' the row's category, status and location ids into names through those tables, formats the cost
' and dates, and shows a preview picture if one exists on disk. The id read during load is kept in
' a field so that clicking the picture can open the same file in the portrait dialog.
Imports System.IO

Public Class Asset_View
    ''' <summary>
    ''' Set from the loaded row and reused by the picture click to rebuild the file name, so it
    ''' stays 0 if loading stops before the id is read.
    ''' </summary>
    Private asset_id As Integer

    Private Sub Asset_View_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Public Sub New()

        ' This call is required by the designer.

        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.


    End Sub

    Private Sub Asset_View_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim Cate_Data As Object
        Dim Category_ID As Integer
        Dim Status_ID As Integer
        Dim Location_ID As Integer
        Dim Asset_Cost As Single
        Dim Total_Asset_Value As Single
        Dim Date_Entered As Date
        Dim portrait1 As String
        Dim Path_Check As String
        Dim Auditor_Error_Message As String

        Try
            ' The setup tables are opened before the asset row because the LRow2, LRow3 and LRow4
            ' filters below search them for names.
            OpenSV2("SELECT * FROM [Tbl_Asset_Category_Setup];")
            OpenSV3("SELECT * FROM [Tbl_Asset_Status_Setup];")

            OpenSV4("SELECT * FROM [Tbl_Asset_Location_Setup];")

            ' pass1 is joined straight into the SQL as the asset key, so it must hold the id of
            ' the asset to show.
            OpenSV("SELECT * FROM [Qry_Asset_load] Where [Asset_Id]=" & pass1 & ";")
            ' When MaxRowSV is -1 the sub returns at once and every field stays blank.
            If MaxRowSV = -1 Then Exit Sub

            ' A zero id skips the lookup. Otherwise the first matching setup row gives the name,
            ' so Category_id 3 filters on "Category_id=3".
            Category_ID = CType(ViewSV("Category_id", 0), Integer)
            If Category_ID > 0 Then
                Cate_Data = LRow2("Category_id=" & Category_ID)
                If Cate_Data.length > 0 Then 'category
                    Asset_Category.Text = Vrow(Cate_Data(0).item("category"))
                End If
            End If

            Status_ID = CType(ViewSV("status_id", 0), Integer)
            If Status_ID > 0 Then
                Cate_Data = LRow3("status_id=" & Status_ID)

                If Cate_Data.length > 0 Then
                    Asset_Status.Text = Vrow(Cate_Data(0).item("status"))
                End If
            End If

            Location_ID = CType(ViewSV("location_id", 0), Integer)
            If Location_ID > 0 Then
                Cate_Data = LRow4("location_id=" & Location_ID)

                If Cate_Data.length > 0 Then
                    Asset_Location.Text = Vrow(Cate_Data(0).item("location"))
                End If
            End If

            asset_id = CType(ViewSV("asset_id", 0), Integer)
            Asset_Product.Text = ViewSV("asset", 0)
            Asset_Used_By.Text = ViewSV("Used_By", 0)
            Asset_Tag.Text = ViewSV("Asset_tag", 0)

            Asset_Serial.Text = ViewSV("serial", 0)
            Asset_Cost = CType(ViewSV("asset_value", 0), Single)

            ' Uses a leading zero digit and a minus sign rather than parentheses, so -5 shows as a
            ' negative amount instead of one in brackets.
            Assett_Value.Text = FormatCurrency(Asset_Cost, , , TriState.True, TriState.False)
            Total_Asset_Value = Total_Asset_Value + Asset_Cost
            Date_Entered = ViewSV("added", 0)
            Asset_Added_Date.Text = Date_Entered.ToString("dddd, MMMM dd, yyyy")

            Asset_Compliance.Text = Date_Short_Time(ViewSV("compliance", 0))

            Asset_Aquisition.Text = Date_Short_Time(ViewSV("Acquisition", 0))

            Asset_Warranty.Text = Date_Short_Time(ViewSV("warranty", 0))

            Asset_Notes.Text = ViewSV("notes", 0)


            ' The picture name is built from the folder and the id, so asset 12 gives
            ' Portrait_Path & "Asset_12.jpg". With no such file the preview is hidden.
            portrait1 = Portrait_Path & "Asset_" & asset_id & ".jpg"
            If File.Exists(portrait1) Then
                Path_Check = Portrait_Path & "Asset_" & asset_id & ".jpg"
                If File.Exists(Path_Check) Then
                    load_Asset_Image(Preview_image, Path_Check)
                End If
                Preview_image.Visible = True

            Else
                Preview_image.Visible = False
            End If

        Catch ex As Exception
            Auditor_Error_Message = ""
            err("Asset View load", ex, Auditor_Error_Message, 0)
        End Try
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub


    Private Sub Asset_View_Shown(sender As Object, e As EventArgs) Handles Me.Shown
    End Sub

    Private Sub Preview_image_Click(sender As Object, e As EventArgs) Handles Preview_image.Click

        ' PassA and PassB are set before ShowDialog so the portrait dialog can read which picture
        ' to open.
        If Not Preview_image.Image Is Nothing Then
            If File.Exists(Portrait_Path & "Asset_" & asset_id & ".jpg") Then
                PassA = "Asset_Portrait"
                PassB = Portrait_Path & "Asset_" & asset_id & ".jpg"
                Main_Menu_portrait.ShowDialog()
            End If
        End If
    End Sub
End Class
