Imports System.Reflection
Imports Bandwidth_Usage_Monitor

''' <summary>
''' These tests cover the start-up path shared by every other test class, and what the tray menu
''' opens.
''' </summary>
Public Class StartTests
    ''' <summary>Starts the program the way Sub Main does: the application's main form, shown.</summary>
    Friend Shared Function StartMainForm() As MainBandwidth
        ' The application object is made without Run, so no message loop or startup events run.
        ' The protected OnCreateMainForm is called by reflection.
        Dim app As New Global.Bandwidth_Usage_Monitor.My.MyApplication()
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        GetType(Global.Bandwidth_Usage_Monitor.My.MyApplication).GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Dim main = DirectCast(app.GetType.GetProperty("MainForm", flags Or BindingFlags.Public).GetValue(app), MainBandwidth)
        ' The main form must be this thread's default instance, since other forms reach it through
        ' My.Forms.
        Assert.Same(Global.Bandwidth_Usage_Monitor.My.Forms.MainBandwidth, main)
        ' Showing the form runs its Load handler, which reads the data files or creates them.
        main.Show()
        Return main
    End Function

    <Fact>
    Sub FirstStartMakesTheDataFilesAndOpensSettings()
        RunOnNewThread(Sub()
                           ' With no data folder the start counts as a first run.
                           EmptyDataFolder()
                           Dim messages = AnswerMessageBoxes(DialogResult.OK)
                           StartMainForm()
                           Dim daily = ReadDaily()
                           Assert.Equal(1, daily.Count)
                           ' A first run writes one zero row for today, plus the default settings
                           ' checked below.
                           Assert.Equal((TodayKey, "0", "0"), (daily(0).Day, daily(0).In, daily(0).Out))
                           Assert.Equal("Wireless Network Connection", Setting("network_name"))
                           Assert.Equal({"Unchecked", "Unchecked", "100", "100", "3", "10"},
                                        {Setting("startup"), Setting("displaybar"), Setting("displaybar_left"), Setting("displaybar_top"), Setting("dailylimit"), Setting("monthlylimit")})
                           Assert.Equal("1", Setting("firstrun"))
                           Assert.Equal({"Since you are running the software for the first time. Please check the settings."}, messages)
                           ' After the first-run message, the Settings form is expected to be open
                           ' and visible.
                           Assert.True(Application.OpenForms.OfType(Of Settings).Single.Visible)
                       End Sub)
    End Sub

    <Fact>
    Sub TrayMenuAboutShowsNameAndVersion()
        RunOnNewThread(Sub()
                           WriteDaily((TodayKey, 0, 0))
                           WriteSettings()
                           Dim main = StartMainForm()
                           ' The menu item opens the About form, whose Load fills both labels.
                           main.AboutToolStripMenuItem.PerformClick()
                           Dim about = Application.OpenForms.OfType(Of About).Single
                           Dim info = Global.Bandwidth_Usage_Monitor.My.Application.Info
                           Assert.True(about.Visible)
                           Assert.Equal(info.ProductName, about.lbl_name.Text)
                           Assert.Equal("Version " & info.Version.ToString, about.lbl_version.Text)
                       End Sub)
    End Sub
End Class
