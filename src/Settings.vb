Imports System.Net.NetworkInformation ' required to access networkinterface class
Public Class Settings
    Private Sub Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim settings_path As String = "\Bandwidth Usage Monitor\settings.xml" ' Location of  settings file to read settings from
        For Each item As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces ' load all available network names to combobox
            cmb_network.Items.Add(item.Name)
        Next

        Dim settings_ds As New DataSet ' Dataset for settings file
        ' The file must exist and yield at least one table, since Tables(0) is used without a
        ' check.
        settings_ds.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments & settings_path) ' Fill Dataset with settings values from xml

        ' Every row is applied in turn, so with several rows the last one shows in the UI, while
        ' saving writes only row 0.
        For i As Integer = 0 To settings_ds.Tables(0).Rows.Count - 1 ' Load the settings from xml to the UI
            ' Selects the network from combo to highlight it. i.e wireless or ethernet
            For x As Integer = 0 To cmb_network.Items.Count - 1
                ' Matches on the adapter name stored in column 0; if no adapter has that name,
                ' nothing is selected.
                If cmb_network.Items(x) = settings_ds.Tables(0).Rows(i)(0) Then cmb_network.SelectedItem = settings_ds.Tables(0).Rows(i)(0)

            Next
            ' Sets check box to checked if program is set to startup automatically with windows
            If settings_ds.Tables(0).Rows(i)(1) = "Checked" Then
                ' Changing the state here raises CheckedChanged when it differs from the current
                ' one, so loading a Checked setting rewrites the Run registry entry with the
                ' current executable path.
                startup_chk.CheckState = CheckState.Checked
            Else
                startup_chk.CheckState = CheckState.Unchecked
            End If

            'Load daily and monthly limit in textboxes so that the user knows what are the current limits set
            daily_txt.Text = settings_ds.Tables(0).Rows(i)(6)
            monthly_txt.Text = settings_ds.Tables(0).Rows(i)(7)
        Next
    End Sub
    Private Sub SaveTheSettingFile()
        Dim settings_path As String = "\Bandwidth Usage Monitor\settings.xml" ' Setting file for the program
        Dim settings_ds As New DataSet ' Dataset for settings file

        ' The file is read first so columns other than 0, 1, 6 and 7 are written back unchanged.
        settings_ds.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments & settings_path)
        settings_ds.Tables(0).Rows(0)(0) = cmb_network.SelectedItem ' update the network to monitor
        ' ToString gives "Checked" or "Unchecked", the same text Settings_Load compares against.
        settings_ds.Tables(0).Rows(0)(1) = startup_chk.CheckState.ToString ' update the startup option
        settings_ds.Tables(0).Rows(0)(6) = daily_txt.Text ' update the daily limit
        settings_ds.Tables(0).Rows(0)(7) = monthly_txt.Text ' update the monthly limit
        settings_ds.WriteXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments & settings_path) ' Finally, write the changes back to the xml file
        settings_ds.Dispose() ' Free up resources
    End Sub
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        ' With no selection SelectedItem is Nothing, which VB's = treats as equal to an empty
        ' string, so this also catches it.
        If cmb_network.SelectedItem = "" Then ' Check if the user has slected the network to monitor
            MsgBox("Please select a network", MsgBoxStyle.Critical) ' If user doesn't selects the network, display an error msg
            Exit Sub ' Exit code execution, no further action here
        End If

        If Not IsNumeric(daily_txt.Text) Or Not IsNumeric(monthly_txt.Text) Then
            MsgBox("Please enter a numeric value for daily/monthly limit.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        SaveTheSettingFile() ' Save everything
        ' The program ends right after this, so the new values only apply on the next start.
        MsgBox("Settings Saved. Please restart the program for the changes to take effect.", MsgBoxStyle.Information) ' Display info msg
        End ' terminate the application after settings are saved.
    End Sub

    Private Sub startup_chk_CheckedChanged(sender As Object, e As EventArgs) Handles startup_chk.CheckedChanged
        If startup_chk.CheckState = CheckState.Checked Then
            ' Set value for executable startup path - True/HKCU/Subkey/Value/Program Path   
            Using run_key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
                run_key.SetValue("Startup", Application.ExecutablePath) ' Write value to registry.
            End Using
        Else
            ' Clear value for executable startup path - True/HKCU/Subkey/Value/Empty
            Using run_key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
                run_key.SetValue("Startup", "") ' clear value in registry.
            End Using
        End If
    End Sub

    Private Sub btn_Reset_Click(sender As Object, e As EventArgs) Handles btn_Reset.Click
        Dim answer As MsgBoxResult = MsgBox("Are you sure that you want to clear all logs?", MsgBoxStyle.OkCancel) ' Warn user because this action is irreversible

        If answer = MsgBoxResult.Ok Then ' Execute on ok clicked
            Dim daily As String = "\Bandwidth Usage Monitor\daily.xml" ' daily is file pointer to click where logs and setting files are located
            ' Built as yyyyMMdd with zero-padded month and day, so month 3 day 7 ends in "0307".
            Dim date_Formated As String ' StringVariable for formating date

            'saves todays date to date_formated variable
            date_Formated = DatePart(DateInterval.Year, Now) & Format(DatePart(DateInterval.Month, Now), "00") & Format(DatePart(DateInterval.Day, Now), "00")

            Dim daily_ds As New DataSet ' Dataset to read subtotal from daily log file 
            daily_ds.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments & daily) ' Fill dataset with contents of daily logs

            ' All days are dropped and one row for today with zero download and upload replaces
            ' them.
            daily_ds.Tables(0).Rows.Clear() 'it deletes all rows so you can insert the new data and the values don't double...
            Dim daily_row As DataRow ' dataset for insert row function
            daily_row = daily_ds.Tables(0).NewRow() ' new empty row for today
            daily_row(0) = date_Formated 'this is the date
            daily_row(1) = 0 'down
            daily_row(2) = 0 'uploa
            daily_ds.Tables(0).Rows.Add(daily_row) ' insert the row
            daily_ds.WriteXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Bandwidth Usage Monitor\daily.xml") ' Finally, write every thing to daily.xml, overwrite the file

            'dispose the dataset
            daily_ds.Dispose() 'Release allocated resources/memory for these objects

            MsgBox("Logs Cleared", MsgBoxStyle.Information) ' Display msg of successful completion
        End If
    End Sub

End Class
