Imports Bandwidth_Usage_Monitor

Public Class SettingsTests
    ''' <summary>
    ''' Starts the main form and opens Settings from its menu. Single fails unless exactly one
    ''' Settings form is open.
    ''' </summary>
    Private Shared Function OpenSettings() As Settings
        StartTests.StartMainForm().SettingsToolStripMenuItem.PerformClick()
        Return Application.OpenForms.OfType(Of Settings).Single
    End Function

    <Fact>
    Sub SettingsShowTheSavedValuesAndSaveOnlyValidOnes()
        RunOnNewThread(Sub()
                           ' Makes sure the Run key exists before the Settings form reads the
                           ' startup state.
                           RunKey()
                           WriteDaily((TodayKey, 0, 0))
                           ' The saved network is not an adapter on this machine. The list still
                           ' offers lo, but nothing is selected.
                           WriteSettings(network:="Wireless Network Connection", startup:="Checked", dailylimit:="4", monthlylimit:="40")
                           Dim messages = AnswerMessageBoxes(DialogResult.OK)
                           Dim settings = OpenSettings()
                           Assert.Contains("lo", settings.cmb_network.Items.Cast(Of String))
                           Assert.Null(settings.cmb_network.SelectedItem)
                           Assert.Equal((True, "4", "40"), (settings.startup_chk.Checked, settings.daily_txt.Text, settings.monthly_txt.Text))

                           ' A snapshot of the file, to prove that rejected saves write nothing.
                           Dim saved = File.ReadAllText(Path.Combine(DataFolder, "settings.xml"))
                           ' The first save fails with no network selected. The second gets past
                           ' the network and fails on the non-numeric daily limit. Each gives one
                           ' message.
                           settings.btn_save.PerformClick()
                           settings.cmb_network.SelectedItem = "lo"
                           settings.daily_txt.Text = "five"
                           settings.btn_save.PerformClick()
                           Assert.Equal({"Please select a network", "Please enter a numeric value for daily/monthly limit."}, messages)
                           Assert.Equal(saved, File.ReadAllText(Path.Combine(DataFolder, "settings.xml")))

                           settings.daily_txt.Text = "5"
                           settings.monthly_txt.Text = "50"
                           ' Calling the writer directly stores the new network and limits.
                           ' displaybar, the bar position and firstrun keep the values written
                           ' above, in the positional order the program reads.
                           CallHandler(settings, "SaveTheSettingFile")
                           Assert.Equal({"lo", "Checked", "Unchecked", "100", "100", "1", "5", "50"},
                                        {"network_name", "startup", "displaybar", "displaybar_left", "displaybar_top", "firstrun", "dailylimit", "monthlylimit"}.Select(AddressOf Setting))
                       End Sub)
    End Sub

    <Fact>
    Sub StartupCheckboxWritesAndClearsTheRunValue()
        RunOnNewThread(Sub()
                           ' An empty Startup value gives a known starting state.
                           RunKey().SetValue("Startup", "")
                           WriteDaily((TodayKey, 0, 0))
                           WriteSettings()
                           Dim settings = OpenSettings()
                           ' Checking writes the program's path to the Run key. Unchecking writes
                           ' an empty string rather than deleting the value, since a missing value
                           ' would read back as Nothing.
                           settings.startup_chk.Checked = True
                           Assert.Equal(Application.ExecutablePath, RunKey().GetValue("Startup"))
                           settings.startup_chk.Checked = False
                           Assert.Equal("", RunKey().GetValue("Startup"))
                       End Sub)
    End Sub

    <Fact>
    Sub ResetLogsLeavesOneZeroRowForTodayOnlyAfterOk()
        RunOnNewThread(Sub()
                           WriteDaily(("20250101", 10, 1), (TodayKey, 20, 2))
                           WriteSettings()
                           ' The first confirmation is cancelled. Every later box, including the
                           ' confirmation to clear, is answered OK.
                           Dim messages = AnswerMessageBoxes(DialogResult.Cancel, DialogResult.OK)
                           Dim settings = OpenSettings()
                           settings.btn_Reset.PerformClick()
                           ' The cancelled reset leaves both rows as they were.
                           Assert.Equal({("20250101", "10", "1"), (TodayKey, "20", "2")}, ReadDaily())
                           settings.btn_Reset.PerformClick()
                           ' The confirmed reset drops past days and leaves one zero row for
                           ' today.
                           Assert.Equal({(TodayKey, "0", "0")}, ReadDaily())
                           Assert.Equal({"Are you sure that you want to clear all logs?", "Are you sure that you want to clear all logs?", "Logs Cleared"}, messages)
                       End Sub)
    End Sub
End Class
