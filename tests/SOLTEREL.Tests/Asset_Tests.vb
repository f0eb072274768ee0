''' <summary>The Asset Manager (main-menu entry "Assets"), run in Areas_Host from 002's start (Evaluation, with its uses left).</summary>
Public Class Asset_Tests
    <Fact>
    Public Sub Asset_Manager_opens_lists_the_assets_searched_for_and_adds_each_titled_asset()
        Using run As New Areas_Run({"Smith", "John"})
            For Each asset In {"101 Bible Atlas", "102 Hymn Book", "103 Bible Stories"}
                run.Execute("INSERT INTO [tbl_asset] ([Asset_Id], [Asset]) VALUES (?, ?)", CInt(asset.Split(" "c)(0)), asset.Substring(4)) ' ids above those that the unique-id counter hands out
            Next
            Dim output As String = run.Run(49, "assets", "bible", "Projector", "Lectern")
            Assert.False(output.Contains("ERROR") OrElse output.Contains("EXCEPTION") OrElse Not output.Contains("DONE"), output)
            Assert.Contains("|A_Assets", output)
            Assert.Contains("ASSETS Bible Atlas|Bible Stories", output) ' the search passes over Hymn Book
            Assert.Contains("MESSAGE Please add a Asset Title description before attempting to add this asset", output) ' an empty title is refused
            Assert.Equal({"1 Projector", "2 Lectern", "101 Bible Atlas", "102 Hymn Book", "103 Bible Stories"}, run.Query("SELECT [Asset_Id], [Asset] FROM [tbl_asset] ORDER BY [Asset_Id]").Select(Function(r) String.Join(" ", r)))
        End Using
    End Sub
End Class
