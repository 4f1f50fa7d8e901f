''' <summary>
''' Checks the stored connection string, then runs the application once to confirm that the main
''' window opens at its default bounds and that closing it persists new ones.
''' </summary>
Public Class AppTests

    <Fact>
    Public Sub SettingsNameTheDatabase()
        Assert.Equal("Data Source=|DataDirectory|\Database1.sdf", My.Settings.Database1ConnectionString)
    End Sub

    <Fact>
    Public Sub MainWindowOpensWhereItWasLeftAndSavesItsPlace()
        ' The settings save on the Shutdown of the My.Application that first read them: make it this thread's.
        GetType(My.MySettings).GetField("addedHandler", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, False)
        ' Resetting to defaults fixes the opening bounds that are asserted below.
        My.Settings.Reset()
        Dim opened As Rectangle
        ' Once the message loop idles with a form open, this records the form's bounds, moves and
        ' resizes it, then closes it.
        AddHandler Application.Idle, Sub()
                                         If Application.OpenForms.Count = 0 Then Return
                                         Dim f = Application.OpenForms(0)
                                         opened = New Rectangle(f.Location, f.ClientSize)
                                         f.Location = New Point(120, 80)
                                         f.ClientSize = New Size(400, 300)
                                         f.Close()
                                     End Sub
        My.MyProject.Application.Run(New String() {})
        Assert.Equal(New Rectangle(0, 17, 364, 445), opened)
        ' Reload rereads the saved values, so these asserts see what the closing handler wrote.
        My.Settings.Reload()
        Assert.Equal(New Point(120, 80), My.Settings.mylocation)
        Assert.Equal(New Size(400, 300), My.Settings.mycs)
    End Sub
End Class
