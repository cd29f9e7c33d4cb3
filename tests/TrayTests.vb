Imports Bandwidth_Usage_Monitor

''' <summary>
''' Covers hiding to the tray, the tray tooltip, the status timer, the on-screen display bar and
''' saving on exit.
''' </summary>
Public Class TrayTests
    <Fact>
    Sub ClosingHidesToTheTrayWhichRestoresShowsTheRatesAndReturnsToToday()
        ' The left click runs inside the program's message loop: under Xvfb with no window manager,
        ' Mono takes a window that was shown and hidden outside it as no longer minimised.
        RunOnNewThread(Sub()
                           WriteDaily((TodayKey, 0, 0))
                           WriteSettings()
                           ' The default instance is run with Application.Run, not through
                           ' StartMainForm, so the click happens inside a real message loop.
                           Dim main = Global.Bandwidth_Usage_Monitor.My.Forms.MainBandwidth
                           Dim shown As (Before As Boolean, After As Boolean, State As FormWindowState)
                           ' It fires once, half a second into the loop, and stops itself so the
                           ' click is not repeated.
                           Dim click As New Windows.Forms.Timer With {.Interval = 500}
                           AddHandler click.Tick, Sub()
                                                      click.Stop()
                                                      ' The form is expected to be hidden at this point,
                                                      ' before the click.
                                                      shown.Before = main.Visible
                                                      CallHandler(main, "SystemTray_MouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                                                      shown = (shown.Before, main.Visible, main.WindowState)
                                                      ' Ending the loop lets Application.Run return, so
                                                      ' the assertion runs on this thread.
                                                      Application.ExitThread()
                                                  End Sub
                           click.Start()
                           Application.Run(main)
                           ' The left click must show the form and restore it to the Normal state.
                           Assert.Equal((False, True, FormWindowState.Normal), shown)
                       End Sub)
        RunOnNewThread(Sub()
                           WriteDaily((TodayKey, 0, 0))
                           WriteSettings()
                           Dim main = StartTests.StartMainForm()
                           ' Without close_form set, closing only hides the form, so it stays
                           ' usable from the tray.
                           main.Close()
                           Assert.False(main.IsDisposed)
                           Assert.False(main.Visible)

                           main.CurrentIN.Text = "1.50"
                           main.currentOUT.Text = "0.25"
                           ' Moving over the tray icon puts both rate labels into its tooltip.
                           CallHandler(main, "SystemTray_MouseMove", New MouseEventArgs(MouseButtons.None, 0, 0, 0, 0))
                           Assert.Equal("In: 1.50 KBps | Out: 0.25 KBps", main.SystemTray.Text)

                           main.month.Checked = True
                           main.ToolStripStatusLabel1.Text = ""
                           ' The status timer is expected to put the view back to Today and
                           ' restore the trial message in the status bar.
                           CallHandler(main, "Timer3_Tick")
                           Assert.True(main.Today.Checked)
                           Assert.Equal("Trial Version limited to monitoring 100MB per day", main.ToolStripStatusLabel1.Text)
                       End Sub)
    End Sub

    <Fact>
    Sub DisplayBarShowsTheRatesAndKeepsItsPlace()
        RunOnNewThread(Sub()
                           WriteDaily((TodayKey, 0, 0))
                           WriteSettings()
                           Dim main = StartTests.StartMainForm()
                           ' The menu item shows the bar and records it in settings as "True", not
                           ' as "Checked".
                           main.DisplayBarToolStripMenuItem.PerformClick()
                           Dim bar = Application.OpenForms.OfType(Of OnScreen).Single
                           Assert.True(bar.Visible)
                           Assert.Equal("True", Setting("displaybar"))

                           main.CurrentIN.Text = "12.00"
                           main.currentOUT.Text = "3.00"
                           ' The bar's own timer copies the main form's two rate labels.
                           CallHandler(bar, "Timer1_Tick")
                           Assert.Equal(("12.00", "3.00"), (bar.Label1.Text, bar.Label2.Text))

                           ' The cursor moves by (150, 200) between mouse down and mouse move.
                           ' From the saved 100,100 the bar ends at 250,300, which is stored on
                           ' mouse up.
                           Cursor.Position = New Point(bar.Left + 10, bar.Top + 5)
                           CallHandler(bar, "Label1_MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 5, 0))
                           Cursor.Position = New Point(bar.Left + 160, bar.Top + 205)
                           CallHandler(bar, "Label1_MouseMove", New MouseEventArgs(MouseButtons.Left, 0, 10, 5, 0))
                           CallHandler(bar, "Label1_MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 10, 5, 0))
                           Assert.Equal(("250", "300"), (Setting("displaybar_left"), Setting("displaybar_top")))
                       End Sub)
        ' No files are written here, so the start reads what the first thread left. The bar and
        ' its menu tick must come back on their own.
        RunOnNewThread(Sub()
                           Dim main = StartTests.StartMainForm()
                           Assert.True(main.DisplayBarToolStripMenuItem.Checked)
                           Assert.True(Application.OpenForms.OfType(Of OnScreen).Single.Visible)
                       End Sub)
    End Sub

    <Fact>
    Sub ExitSavesTodaysTotals()
        RunOnNewThread(Sub()
                           WriteDaily((TodayKey, 100, 10))
                           WriteSettings()
                           Dim main = StartTests.StartMainForm()
                           main.DailyIn.Text = "12345"
                           main.DailyOut.Text = "678"
                           ' With close_form set, closing disposes the form. Today's row is
                           ' rewritten from the text boxes, replacing 100 and 10 with 12345 and
                           ' 678.
                           main.close_form = 1
                           main.Close()
                           Assert.True(main.IsDisposed)
                           Assert.Equal({(TodayKey, "12345", "678")}, ReadDaily())
                       End Sub)
    End Sub
End Class
