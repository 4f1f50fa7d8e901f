Public Class AppTests

    <Fact>
    Public Sub SettingsNameTheDatabase()
        Assert.Equal("Data Source=|DataDirectory|\Database1.sdf", My.Settings.Database1ConnectionString)
    End Sub
End Class
