''' <summary>
''' Date alerts, run in Areas_Host (Alert_Steps) on 002 started as the installation leaves it, with everything
''' made through the windows: Baptism and Anniversary named in Setup > Family File; Corbett (Clara, Colin) and Dunmore (Dora,
''' Dylan) added in the Editor, Clara's and Dora's birth date, baptism and their family's anniversary given there (Corbett's
''' due within the week, Dunmore's later); Date Alerts for Birth Date (70 days), Baptism and Anniversary (7 days) with every
''' condition the setup offers ticked.
''' </summary>
Public Class Alert_Tests

    Private Shared Function Date_Alerts() As Areas_Run
        Dim run As New Areas_Run()
        Dim day = Function(days As Integer, year As Integer) New Date(year, Today.AddDays(days).Month, Today.AddDays(days).Day).ToString("MM/dd/yyyy") ' days ahead in a leap year
        run.Run(0, "legend setup", "Individual Dates|Baptism", "Family Dates|Anniversary")
        run.Run(1, "alert family", "Corbett|Clara|Colin|" & day(10, 1980) & "|Baptism|" & day(3, 2004) & "|Anniversary|" & day(2, 2008))
        run.Run(1, "alert family", "Dunmore|Dora|Dylan|" & day(120, 1984) & "|Baptism|" & day(30, 2004) & "|Anniversary|" & day(40, 2008))
        Dim setup = run.Run(0, "alert setup", "Birth Date|70", "Baptism|7", "Anniversary|7")
        Assert.Contains("DATE ALERT SETUP Birth Date 70 1,1,1,1,1,1,1,1,0,0|Baptism 7 1,1,1,1,1,1,1,1,0,0|Anniversary 7 1,1,1,1,1,1,1,1,1,1", setup)
        Return run
    End Function

    <Fact>
    Public Sub The_start_shows_the_alerts_of_an_individual_date_and_a_family_date_due_within_the_week()
        Using run = Date_Alerts()
            Dim start As String = run.Run(0) ' the next start
            Assert.DoesNotContain("ERROR", start)
            Assert.Contains("DATE ALERTS Birth Date 1|Baptism 1|Anniversary 2", start) ' Clara's birthday and baptism, her family's anniversary (Clara and Colin)
        End Using
    End Sub

    <Fact>
    Public Sub The_Dashboard_s_alerts_list_the_names_of_each_date_alert()
        Using run = Date_Alerts()
            Dim output As String = run.Run(41, "alert names")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("ALERT NAMES Birth Date: Corbett Clara " & Today.AddDays(10).ToString("MM/dd/") & "1980", output)
            Assert.Contains("ALERT NAMES Baptism: Corbett Clara " & Today.AddDays(3).ToString("MM/dd/") & "2004", output)
            Assert.Contains("ALERT NAMES Anniversary: Corbett Clara " & Today.AddDays(2).ToString("MM/dd/") & "2008|Corbett Colin", output)
        End Using
    End Sub

    ''' <summary>Audio assets made in the Asset Manager (two due within the Audio alert's 30 days, one later), the categories in Asset Setup.</summary>
    <Fact>
    Public Sub The_Dashboard_s_alerts_show_an_asset_alert_with_its_category_and_the_assets_due()
        Using run As New Areas_Run()
            run.Run(53, "setup", "0|Furniture", "0|Audio")
            Dim due = Function(days As Integer) "|Audio|" & Today.AddDays(days).ToString("MM/dd/yyyy")
            Assert.DoesNotContain("UNUSABLE", run.Run(49, "asset alerts setup", "Mixing Console" & due(18), "Radio Mics" & due(10), "Spare Speakers" & due(97), "Audio|30"))
            Dim output As String = run.Run(41, "asset alerts")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("ASSET ALERTS Audio 2", output)
            Assert.Contains("ASSET ALERT SETUP Audio 30", run.Run(49, "asset alerts setup", "Audio|30")) ' the saved alert listed again with its category
        End Using
    End Sub
End Class
