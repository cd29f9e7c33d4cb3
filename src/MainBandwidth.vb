''' <summary>
''' Measures traffic on one named network adapter, keeps per-day byte totals in daily.xml under My
''' Documents, and shows live rates, period totals, a limit bar and a scrolling graph. Load creates
''' the data and settings files when they are missing and reads today's totals, the adapter name and
''' the limits. Timer1 then takes a first counter reading and hands over to Timer2, which adds each
''' interval's bytes to the totals on screen. The DailyIn/DailyOut and RptIn/RptOut text boxes are
''' the shared running state: SaveTheFile merges DailyIn/DailyOut into today's row, and the Today,
''' month, year and all-time handlers rebuild RptIn/RptOut from the file. Closing the window only
''' minimizes it to the tray unless close_form is 1 or Windows is shutting down; in those cases the
''' totals are saved first.
''' </summary>
Public Class MainBandwidth
    ''' <summary>
    ''' Adapter counter readings from the previous tick, in bytes; each tick's traffic is the
    ''' current reading minus these.
    ''' </summary>
    Public PrevRec, PrevSend As Double
    ''' <summary>
    ''' Byte totals for the selected view, copied each tick from the Daily boxes (Today view) or the
    ''' Rpt boxes (any other view).
    ''' </summary>
    Dim TotalRecdBytes, TotalSentBytes As Double
    ''' <summary>
    ''' Pixels the graph scrolls left per tick, and also the divisor that turns KB per tick into
    ''' graph units.
    ''' </summary>
    Const m_Dx As Single = 3
    ''' <summary>
    ''' Last plotted inbound value, kept so the next segment starts where the previous one ended.
    ''' </summary>
    Dim m_OldValueIN As Single
    Dim m_OldValueOUT As Single
    Public Network_Name As String
    ''' <summary>
    ''' Set to 1 only by the Exit menu item, so FormClosing lets the form close instead of
    ''' minimizing it.
    ''' </summary>
    Public close_form As Integer
    ''' <summary>
    ''' Integer, so the scaled rate is rounded to a whole graph unit before it is plotted.
    ''' </summary>
    Dim new_value As Integer
    ''' <summary>
    ''' Daily limit in megabytes: the settings value is in gigabytes and is multiplied by 1024, so
    ''' the default 3 becomes 3072.
    ''' </summary>
    Public daily_limit_value As Integer
    Public monthly_limit_value As Integer
    ''' <summary>
    ''' This tick records the adapter's byte counters as the first baseline and hands over to Timer2,
    ''' which then keeps measuring. If no adapter name matches Network_Name, Timer2 is never started
    ''' and nothing is measured.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try

            Dim nics() As System.Net.NetworkInformation.NetworkInterface = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
            For Each adapter As System.Net.NetworkInformation.NetworkInterface In nics
                If adapter.Name = Network_Name Then
                    Dim adapterStats As System.Net.NetworkInformation.IPv4InterfaceStatistics = adapter.GetIPv4Statistics
                    PrevRec = adapterStats.BytesReceived
                    PrevSend = adapterStats.BytesSent
                    ' Switching timers here makes the first Timer2 tick measure from this reading
                    ' and not from zero, so the adapter's lifetime count is never added to today's
                    ' total.
                    Timer1.Enabled = False
                    Timer2.Enabled = True
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try



    End Sub


    ''' <summary>
    ''' This measures the bytes moved since the last baseline, about one 700 ms interval. It adds
    ''' them to the daily and report totals, updates the limit bar and the unit boxes, then takes
    ''' the counters it read as the next baseline, so no bytes fall between two ticks.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Try

            Dim nics() As System.Net.NetworkInformation.NetworkInterface = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
            For Each adapter As System.Net.NetworkInformation.NetworkInterface In nics

                If adapter.Name = Network_Name Then
                    Dim adapterStats As System.Net.NetworkInformation.IPv4InterfaceStatistics = adapter.GetIPv4Statistics

                    ' If a counter has gone backwards, the baseline is moved down to it, so this
                    ' tick's delta is zero and not negative, and the totals never shrink.
                    If adapterStats.BytesSent < PrevSend Then  'this is on connetion reset
                        PrevSend = adapterStats.BytesSent
                    End If
                    If adapterStats.BytesReceived < PrevRec Then
                        PrevRec = adapterStats.BytesReceived
                    End If

                    ' Shows the bytes moved since the last tick in KB with two decimals; for
                    ' example 20480 bytes gives 20.00.
                    CurrentIN.Text = FormatNumber((adapterStats.BytesReceived - PrevRec) / 1024, 2)
                    currentOUT.Text = FormatNumber((adapterStats.BytesSent - PrevSend) / 1024, 2)

                    ' The Daily boxes hold raw byte counts as plain numbers, so Val can read them
                    ' back and add this tick's delta.
                    DailyIn.Text = Val(DailyIn.Text) + (adapterStats.BytesReceived - PrevRec)
                    DailyOut.Text = Val(DailyOut.Text) + (adapterStats.BytesSent - PrevSend)

                    ' The Rpt boxes get the same increment, so a month, year or all-time figure
                    ' loaded from the file stays live between reloads.
                    RptIn.Text = Val(RptIn.Text) + (adapterStats.BytesReceived - PrevRec)
                    RptOut.Text = Val(RptOut.Text) + (adapterStats.BytesSent - PrevSend)

                    ' Only the Today view measures the bar against the daily limit; the month,
                    ' year and all-time views all use the monthly limit.
                    If Today.Checked = True Then
                        TotalRecdBytes = Val(DailyIn.Text)
                        TotalSentBytes = Val(DailyOut.Text)
                        DownloadBar.Maximum = daily_limit_value
                        Dim temp As Integer
                        ' Converts the combined bytes to megabytes to match the limit's unit; for
                        ' example 1610612736 bytes gives 1536 of a 3072 MB limit.
                        temp = (TotalRecdBytes + TotalSentBytes) / (1024 * 1024)
                        ' The value is clamped to the maximum because a ProgressBar throws when
                        ' Value exceeds Maximum.
                        If temp > daily_limit_value Then
                            DownloadBar.Value = daily_limit_value
                        Else
                            DownloadBar.Value = (TotalRecdBytes + TotalSentBytes) / (1024 * 1024)
                        End If

                    Else
                        TotalRecdBytes = Val(RptIn.Text)
                        TotalSentBytes = Val(RptOut.Text)
                        DownloadBar.Maximum = monthly_limit_value
                        Dim temp As Integer
                        temp = (TotalRecdBytes + TotalSentBytes) / (1024 * 1024)
                        If temp > monthly_limit_value Then
                            DownloadBar.Value = monthly_limit_value
                        Else
                            DownloadBar.Value = (TotalRecdBytes + TotalSentBytes) / (1024 * 1024)
                        End If

                    End If

                    Dim iScale As Long
                    Dim EXTRA_GIGS As Long
                    Dim EXTRA_MEGS As Long
                    Dim EXTRA_BYTES As Integer
                    Dim TEMP_BYTES As Long

                    ' iScale ends as 1024^5 bytes, the size of one petabyte unit, and still fits
                    ' in a Long.
                    iScale = 1024 ^ 3
                    iScale = iScale * 1024 * 1024
                    ' Each box gets the whole units at its level, and Mod passes the remainder
                    ' down to the next level. For 3226470400 bytes: peta 0, tera 0, giga 3,
                    ' remainder 5244928, mega 5, remainder 2048, and the Bytes box shows 2, which
                    ' is whole kilobytes.
                    PetaR.Text = Int(TotalRecdBytes / iScale)
                    TEMP_BYTES = TotalRecdBytes Mod iScale
                    TeraR.Text = Int(TEMP_BYTES / (iScale / 1024))
                    EXTRA_GIGS = TEMP_BYTES Mod (iScale / 1024)
                    GigaR.Text = Int(EXTRA_GIGS / (1024 ^ 3))
                    EXTRA_MEGS = EXTRA_GIGS Mod (1024 * 1024 * 1024)
                    MegaR.Text = Int(EXTRA_MEGS / (1024 ^ 2))
                    EXTRA_BYTES = EXTRA_MEGS Mod (1024 * 1024)
                    BytesR.Text = Int(EXTRA_BYTES / 1024)

                    PetaS.Text = Int(TotalSentBytes / iScale)
                    TEMP_BYTES = TotalSentBytes Mod iScale
                    TeraS.Text = Int(TEMP_BYTES / (iScale / 1024))
                    EXTRA_GIGS = TEMP_BYTES Mod (iScale / 1024)
                    GigaS.Text = Int(EXTRA_GIGS / (1024 ^ 3))
                    EXTRA_MEGS = EXTRA_GIGS Mod (1024 * 1024 * 1024)
                    MegaS.Text = Int(EXTRA_MEGS / (1024 ^ 2))
                    EXTRA_BYTES = EXTRA_MEGS Mod (1024 * 1024)
                    BytesS.Text = Int(EXTRA_BYTES / 1024)

                    ' The baseline moves forward only after every use of this tick's delta, so the
                    ' next tick starts exactly where this one stopped.
                    PrevRec = adapterStats.BytesReceived
                    PrevSend = adapterStats.BytesSent


                    ' MegaR holds only the megabyte part left over inside the current gigabyte.
                    ' When it exceeds 100 in the Today view, all three timers stop, and measuring
                    ' and saving halt until the app is restarted.
                    If Val(MegaR.Text) > 100 And Today.Checked = True Then

                        Timer1.Enabled = False
                        Timer2.Enabled = False
                        SaveTimer.Enabled = False
                        MsgBox("Trial Version limited to monitoring 100MB per day")
                    End If

                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Runs even when no adapter matched on this tick, plotting whatever CurrentIN and
        ' currentOUT last held, so the graph keeps scrolling.
        Dim newBMP As New Bitmap(picGraph.Width, picGraph.Height)
        Dim newGR As Graphics = Graphics.FromImage(newBMP)
        ' Copies the previous image m_Dx pixels to the left, which leaves a free strip at the
        ' right edge for the new segment.
        newGR.DrawImage(picGraph.Image, -m_Dx, 0)
        ' The transforms are set after DrawImage so the copied image is not flipped; they invert
        ' the vertical axis, so larger rates are drawn higher.
        newGR.ScaleTransform(1, -50 / picGraph.Height)
        newGR.TranslateTransform(0, -50)

        ' Rate in KB per tick divided by 3; for example 120.00 gives 40, and anything that scales
        ' above 50 is capped at 48 so the inbound line stays in view.
        new_value = CDbl(CurrentIN.Text) / m_Dx
        If new_value > 50 Then new_value = 48
        ' The segment joins the previous inbound point at the left of the new strip to the new
        ' point at the right edge.
        newGR.DrawLine(Pens.Green, picGraph.Width - 1 - m_Dx, m_OldValueIN, picGraph.Width - 1, new_value)
        m_OldValueIN = new_value
        new_value = CDbl(currentOUT.Text) / m_Dx
        newGR.DrawLine(Pens.Red, picGraph.Width - 1 - m_Dx, m_OldValueOUT, picGraph.Width - 1, new_value)
        m_OldValueOUT = new_value
        newGR.Dispose()
        ' The old bitmap is disposed only after the PictureBox holds the new one, so the control
        ' never shows a disposed image.
        Dim oldBMP As Image = picGraph.Image
        picGraph.Image = newBMP
        oldBMP.Dispose()



    End Sub

    Private Sub MainBandwidth_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' On a Windows shutdown the timers are stopped so no tick can run during the save, and End
        ' then terminates the process at once.
        If e.CloseReason = CloseReason.WindowsShutDown Then
            Timer1.Enabled = False
            Timer2.Enabled = False
            SaveTimer.Enabled = False
            SaveTheFile()
            End
        End If

        ' Any other close request is cancelled and turned into a minimize, and Resize then hides
        ' the form to the tray.
        If close_form = 1 Then  'this is for close option on right click
            SaveTheFile()
        Else

            e.Cancel = True
            Me.WindowState = FormWindowState.Minimized
        End If

    End Sub

    ''' <summary>
    ''' Sets up the data files, today's totals, the settings-driven state and a blank graph image
    ''' for Timer2 to shift. Any failure is shown in a message box and the rest of the setup is
    ''' skipped.
    ''' </summary>
    Private Sub MainBandwidth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Dim today_date As String
            Dim firstrun As Integer
            'daily.xml and settings.xml creation
            If System.IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Bandwidth Usage Monitor\daily.xml") = False Then
                If System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Bandwidth Usage Monitor\") = False Then
                    System.IO.Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Bandwidth Usage Monitor\")
                End If
                ' The new daily.xml holds one item with empty Day, in and out elements; the
                ' first-run block below replaces it with a zero row for today.
                Dim xmlDocument As New System.Xml.XmlTextWriter(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Bandwidth Usage Monitor\daily.xml", System.Text.Encoding.UTF8)
                xmlDocument.WriteStartDocument(True)
                xmlDocument.Formatting = System.Xml.Formatting.Indented
                xmlDocument.Indentation = 2
                xmlDocument.WriteStartElement("Data")
                xmlDocument.WriteStartElement("item")
                xmlDocument.WriteStartElement("Day")
                xmlDocument.WriteEndElement()
                xmlDocument.WriteStartElement("in")
                xmlDocument.WriteEndElement()
                xmlDocument.WriteStartElement("out")
                xmlDocument.WriteEndElement()
                xmlDocument.WriteEndElement()
                xmlDocument.WriteEndDocument()
                xmlDocument.Close()

                ' settings.xml is created only when daily.xml is missing, and its element order
                ' fixes the column indexes used below: 0 network name, 2 display bar, 5 firstrun,
                ' 6 daily limit and 7 monthly limit.
                Dim xmlDocument1 As New System.Xml.XmlTextWriter(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Bandwidth Usage Monitor\settings.xml", System.Text.Encoding.UTF8)
                xmlDocument1.WriteStartDocument(True)
                xmlDocument1.Formatting = System.Xml.Formatting.Indented
                xmlDocument1.Indentation = 2
                xmlDocument1.WriteStartElement("Data")
                xmlDocument1.WriteStartElement("item")
                xmlDocument1.WriteStartElement("network_name")
                xmlDocument1.WriteString("Wireless Network Connection")
                xmlDocument1.WriteEndElement()
                xmlDocument1.WriteStartElement("startup")
                xmlDocument1.WriteString("Unchecked")
                xmlDocument1.WriteEndElement()
                xmlDocument1.WriteStartElement("displaybar")
                xmlDocument1.WriteString("Unchecked")
                xmlDocument1.WriteEndElement()
                xmlDocument1.WriteStartElement("displaybar_left")
                xmlDocument1.WriteString("100")
                xmlDocument1.WriteEndElement()
                xmlDocument1.WriteStartElement("displaybar_top")
                xmlDocument1.WriteString("100")
                xmlDocument1.WriteEndElement()

                xmlDocument1.WriteStartElement("firstrun")
                xmlDocument1.WriteString("0")
                xmlDocument1.WriteEndElement()


                ' Limits are stored in gigabytes; Load multiplies them by 1024.
                xmlDocument1.WriteStartElement("dailylimit")
                xmlDocument1.WriteString("3")
                xmlDocument1.WriteEndElement()
                xmlDocument1.WriteStartElement("monthlylimit")
                xmlDocument1.WriteString("10")
                xmlDocument1.WriteEndElement()

                xmlDocument1.WriteEndElement()
                xmlDocument1.WriteEndDocument()
                xmlDocument1.Close()

            End If

            Dim xmlReader1 As New System.Xml.XmlTextReader(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Bandwidth Usage Monitor\daily.xml")
            ' With no resolver, the reader does not fetch external resources that the file refers
            ' to.
            xmlReader1.XmlResolver = Nothing
            Dim xelement1 As System.Xml.Linq.XElement = System.Xml.Linq.XElement.Load(xmlReader1)
            today_date = DatePart(DateInterval.Year, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) & Format(DatePart(DateInterval.Month, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1), "00") & Format(DatePart(DateInterval.Day, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1), "00") 'sets today date in yyyymmdd format

            ' Each item's children are read by position: 0 day, 1 bytes in, 2 bytes out. If no
            ' item matches today, the Daily boxes keep their current text.
            For i = 0 To xelement1.Elements.Count - 1 'this loops through each element which is in format yyyymmdd
                If today_date = xelement1.Elements.ElementAt(i).Elements.ElementAt(0).Value Then
                    DailyIn.Text = xelement1.Elements.ElementAt(i).Elements.ElementAt(1).Value
                    DailyOut.Text = xelement1.Elements.ElementAt(i).Elements.ElementAt(2).Value
                End If
            Next

            xmlReader1.Close()

            ' The Rpt boxes start as a copy of today's totals because Today is the view selected
            ' at the end of Load.
            RptIn.Text = DailyIn.Text
            RptOut.Text = DailyOut.Text

            SaveTimer.Enabled = True

            Dim settingsDS1 As New DataSet
            settingsDS1.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Bandwidth Usage Monitor\settings.xml")

            ' DataSet.ReadXml infers one table from the item element, so row 0 holds the settings
            ' and columns are read by position.
            Network_Name = settingsDS1.Tables(0).Rows(0)(0)
            firstrun = settingsDS1.Tables(0).Rows(0)(5)


            daily_limit_value = Val(settingsDS1.Tables(0).Rows(0)(6)) * 1024
            monthly_limit_value = Val(settingsDS1.Tables(0).Rows(0)(7)) * 1024

            ' A firstrun flag of 0 resets daily.xml to a single zero row for today and sets the
            ' flag to 1, so this block runs only once.
            If firstrun = 0 Then  'firstime run setting

                Dim filename As String
                Dim daily_dataset As DataSet
                Dim daily_datarow As DataRow

                filename = "\Bandwidth Usage Monitor\daily.xml"

                daily_dataset = New DataSet
                daily_dataset.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments & filename)


                ' Removing every row, including the empty placeholder, leaves daily.xml with
                ' exactly one zero row for today.
                daily_dataset.Tables(0).Rows.Clear()
                daily_datarow = daily_dataset.Tables(0).NewRow
                daily_datarow(0) = today_date
                daily_datarow(1) = 0
                daily_datarow(2) = 0

                daily_dataset.Tables(0).Rows.Add(daily_datarow)
                daily_dataset.WriteXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Bandwidth Usage Monitor\daily.xml")

                DailyIn.Text = 0
                DailyOut.Text = 0
                RptIn.Text = 0
                RptOut.Text = 0

                daily_dataset.Dispose()

                'updates the settings file so that the above part will not run next time
                Dim settingsDS2 As New DataSet
                settingsDS2.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Bandwidth Usage Monitor\settings.xml")
                settingsDS2.Tables(0).Rows(0)(5) = 1
                settingsDS2.WriteXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Bandwidth Usage Monitor\settings.xml")
                settingsDS2.Dispose()

                ' Measuring pauses while the first-run message is shown. Settings opens without
                ' blocking, so Timer1 restarts right away and takes a fresh baseline.
                Timer1.Enabled = False
                Timer2.Enabled = False
                MsgBox("Since you are running the software for the first time. Please check the settings.", MsgBoxStyle.Information)
                Settings.Show()
                Timer1.Enabled = True

            End If

            ' Column 2 becomes "True" only after the display bar menu item writes its Checked
            ' state; the default "Unchecked" does not match.
            If settingsDS1.Tables(0).Rows(0)(2) = "True" Then
                DisplayBarToolStripMenuItem.Checked = True
                OnScreen.Show()
            Else
                DisplayBarToolStripMenuItem.Checked = False
            End If


            ' If the form starts minimized, it goes straight to the tray.
            If Me.WindowState = FormWindowState.Minimized Then
                Me.Hide()
            End If
            close_form = 0

            settingsDS1.Dispose()


            ' Gives picGraph a blank bitmap of its own size, because each Timer2 tick copies the
            ' previous image.
            Dim newBMP As New Bitmap(picGraph.Width, picGraph.Height)
            Dim newGR As Graphics = Graphics.FromImage(newBMP)

            newGR.ScaleTransform(1, -50 / picGraph.Height)
            newGR.TranslateTransform(0, -50)

            picGraph.Image = newBMP


            ' Selecting Today makes the Today view the default and lets its handler reload today's
            ' totals.
            Today.Checked = True

            ToolStripStatusLabel1.Text = "Trial Version limited to monitoring 100MB per day"

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try



    End Sub

    ''' <summary>
    ''' Reloads today's totals from daily.xml into both box pairs, but only when the option becomes
    ''' checked. Unlike the month, year and all-time handlers, it does not save first.
    ''' </summary>
    Private Sub Today_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Today.CheckedChanged
        Try

            Dim today_date As String
            If Today.Checked = True Then
                Dim xmlreader1 As New System.Xml.XmlTextReader(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Bandwidth Usage Monitor\daily.xml")
                xmlreader1.XmlResolver = Nothing
                Dim xelement1 As System.Xml.Linq.XElement = System.Xml.Linq.XElement.Load(xmlreader1)
                ' The date is built the same way as in Load, so it matches the keys that
                ' SaveTheFile writes.
                today_date = DatePart(DateInterval.Year, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) & Format(DatePart(DateInterval.Month, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1), "00") & Format(DatePart(DateInterval.Day, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1), "00") 'sets today date in yyyymmdd format

                For i = 0 To xelement1.Elements.Count - 1 'this loops through each element which is in format yyyymmdd
                    If today_date = xelement1.Elements.ElementAt(i).Elements.ElementAt(0).Value Then
                        DailyIn.Text = xelement1.Elements.ElementAt(i).Elements.ElementAt(1).Value
                        DailyOut.Text = xelement1.Elements.ElementAt(i).Elements.ElementAt(2).Value
                    End If
                Next

                xmlreader1.Close()

                RptIn.Text = DailyIn.Text
                RptOut.Text = DailyOut.Text

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Periodic save; SaveTheFile also starts a new zero row when the date has changed.
    ''' </summary>
    Private Sub SaveTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveTimer.Tick
        SaveTheFile()
    End Sub

    Private Sub month_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles month.CheckedChanged
        ' The save runs first so the file includes the live totals before they are summed.
        ' Disabling and re-enabling the save timer also restarts its interval.
        SaveTimer.Enabled = False
        SaveTheFile()
        SaveTimer.Enabled = True

        ' The Rpt boxes are cleared on both check and uncheck; when unchecked they stay zero until
        ' the newly chosen view's handler fills them.
        RptIn.Text = 0
        RptOut.Text = 0

        If month.Checked = True Then

            Dim xmlreader1 As New System.Xml.XmlTextReader(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Bandwidth Usage Monitor\daily.xml")
            xmlreader1.XmlResolver = Nothing
            Dim xelement1 As System.Xml.Linq.XElement = System.Xml.Linq.XElement.Load(xmlreader1)
            Dim today_date As String
            ' Only year and two-digit month, so the first six characters of each day key can be
            ' compared with it.
            today_date = DatePart(DateInterval.Year, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) & Format(DatePart(DateInterval.Month, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1), "00")

            For i = 0 To xelement1.Elements.Count - 1  'this loops through each element which is in format yyyymmdd

                ' Sums the in and out bytes of every row whose day key falls in the current month.
                If today_date = Mid(xelement1.Elements.ElementAt(i).Elements.ElementAt(0).Value, 1, 6) Then

                    RptIn.Text = Val(RptIn.Text) + (xelement1.Elements.ElementAt(i).Elements.ElementAt(1).Value)
                    RptOut.Text = Val(RptOut.Text) + (xelement1.Elements.ElementAt(i).Elements.ElementAt(2).Value)

                End If
            Next

            xmlreader1.Close()
        End If
    End Sub

    ''' <summary>
    ''' Merges the on-screen daily totals into today's row of daily.xml and rewrites the whole file.
    ''' If today has no row yet, the Daily boxes are zeroed, which is how daily totals restart on a
    ''' new date.
    ''' </summary>
    Private Sub SaveTheFile()

        Dim filename As String
        Dim daily_DS As DataSet
        Dim today_date As String
        Dim recordexists As Integer
        filename = "\Bandwidth Usage Monitor\daily.xml"
        recordexists = 0
        today_date = DatePart(DateInterval.Year, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) & Format(DatePart(DateInterval.Month, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1), "00") & Format(DatePart(DateInterval.Day, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1), "00")

        daily_DS = New DataSet
        daily_DS.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments & filename)

        For i = 0 To daily_DS.Tables(0).Rows.Count - 1

            ' Day keys use the same year, month and day format as today_date, so a plain string
            ' comparison finds today's row.
            If daily_DS.Tables(0).Rows(i)(0).ToString = today_date Then

                ' Takes the larger of the screen and file values. For example, screen 5000 and
                ' file 4000 writes 5000, while screen 3000 and file 4000 puts 4000 back on screen,
                ' so a save never lowers a stored total.
                If Val(DailyIn.Text) > Val(daily_DS.Tables(0).Rows(i)(1)) Then
                    daily_DS.Tables(0).Rows(i)(1) = DailyIn.Text
                Else
                    DailyIn.Text = daily_DS.Tables(0).Rows(i)(1)
                End If

                If Val(DailyOut.Text) > Val(daily_DS.Tables(0).Rows(i)(2)) Then
                    daily_DS.Tables(0).Rows(i)(2) = DailyOut.Text
                Else
                    DailyOut.Text = daily_DS.Tables(0).Rows(i)(2)
                End If
                recordexists = 1
                ' Only the first matching row is updated.
                Exit For

            End If
        Next

        If recordexists = 0 Then 'if record does not exist for today
            Dim daily_datarow As DataRow
            daily_datarow = daily_DS.Tables(0).NewRow
            DailyIn.Text = 0
            DailyOut.Text = 0
            daily_datarow(0) = today_date
            daily_datarow(1) = DailyIn.Text
            daily_datarow(2) = DailyOut.Text

            daily_DS.Tables(0).Rows.Add(daily_datarow)
        End If

        ' WriteXml writes out every row, including rows that were only read.
        daily_DS.WriteXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Bandwidth Usage Monitor\daily.xml")
        daily_DS.Dispose()
    End Sub

    Private Sub year_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles year.CheckedChanged
        SaveTimer.Enabled = False
        SaveTheFile()
        SaveTimer.Enabled = True

        RptIn.Text = 0
        RptOut.Text = 0

        If year.Checked = True Then

            Dim xmlreader1 As New System.Xml.XmlTextReader(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Bandwidth Usage Monitor\daily.xml")
            xmlreader1.XmlResolver = Nothing
            Dim xelement1 As System.Xml.Linq.XElement = System.Xml.Linq.XElement.Load(xmlreader1)
            Dim today_date As String
            ' Only the four-digit year, so it is compared with the first four characters of each
            ' day key.
            today_date = DatePart(DateInterval.Year, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

            For i = 0 To xelement1.Elements.Count - 1  'this loops through each element which is in format yyyymmdd


                If today_date = Mid(xelement1.Elements.ElementAt(i).Elements.ElementAt(0).Value, 1, 4) Then

                    RptIn.Text = Val(RptIn.Text) + (xelement1.Elements.ElementAt(i).Elements.ElementAt(1).Value)
                    RptOut.Text = Val(RptOut.Text) + (xelement1.Elements.ElementAt(i).Elements.ElementAt(2).Value)

                End If

            Next

            xmlreader1.Close()
        End If
    End Sub

    Private Sub alltime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alltime.CheckedChanged
        SaveTimer.Enabled = False
        SaveTheFile()
        SaveTimer.Enabled = True

        RptIn.Text = 0
        RptOut.Text = 0

        If alltime.Checked = True Then

            Dim xmlreader1 As New System.Xml.XmlTextReader(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Bandwidth Usage Monitor\daily.xml")
            xmlreader1.XmlResolver = Nothing
            Dim xelement1 As System.Xml.Linq.XElement = System.Xml.Linq.XElement.Load(xmlreader1)

            ' Every row is summed, whatever its date.
            For i = 0 To xelement1.Elements.Count - 1  'this loops through each element which is in format yyyymmdd

                RptIn.Text = Val(RptIn.Text) + (xelement1.Elements.ElementAt(i).Elements.ElementAt(1).Value)
                RptOut.Text = Val(RptOut.Text) + (xelement1.Elements.ElementAt(i).Elements.ElementAt(2).Value)

            Next

            xmlreader1.Close()
        End If
    End Sub

    ''' <summary>
    ''' Minimizing hides the window, leaving only the tray icon.
    ''' </summary>
    Private Sub MainBandwidth_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Hide()
        End If

    End Sub

    ''' <summary>
    ''' A left click on the tray icon restores the hidden form; other buttons are left to the icon's
    ''' menu.
    ''' </summary>
    Private Sub SystemTray_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SystemTray.MouseClick
        If Me.WindowState = FormWindowState.Minimized And e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Show()
            Me.WindowState = FormWindowState.Normal
            ' Turning TopMost on and straight off brings the restored window to the front without
            ' keeping it above other windows.
            Me.TopMost = True
            Me.TopMost = False
        End If
    End Sub

    Private Sub SystemTray_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SystemTray.MouseMove
        ' The tray tooltip is refreshed on hover from the rates that Timer2 last displayed.
        SystemTray.Text = "In: " + CurrentIN.Text + " KBps" + " | Out: " + currentOUT.Text + " KBps"
    End Sub

    Private Sub ReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportsToolStripMenuItem.Click
        Reports.Show()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Setting close_form before Close lets FormClosing save and close instead of minimizing.
        ' End then terminates the process.
        close_form = 1
        Timer1.Enabled = False
        Timer2.Enabled = False
        Me.Close()
        End

    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        Settings.Show()
    End Sub

    ''' <summary>
    ''' Shows or hides the on-screen bar to match the item's Checked state, then stores that state
    ''' in settings column 2, which Load reads back.
    ''' </summary>
    Private Sub DisplayBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayBarToolStripMenuItem.Click
        If DisplayBarToolStripMenuItem.Checked = True Then OnScreen.Show() Else OnScreen.Hide()

        Dim filename As String
        Dim settings_DS As DataSet
        filename = "\Bandwidth Usage Monitor\settings.xml"

        settings_DS = New DataSet
        settings_DS.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments & filename)
        ' The Boolean is stored as "True" or "False", matching the string test in Load.
        settings_DS.Tables(0).Rows(0)(2) = DisplayBarToolStripMenuItem.Checked
        settings_DS.WriteXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments & filename)
        settings_DS.Dispose()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        About.Show()
    End Sub

    Private Sub DownloadBar_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles DownloadBar.MouseHover

        ' The bar's value and maximum are in megabytes, so dividing by 1024 shows gigabytes; for
        ' example 1536 of 3072 reads 1.50 GB of 3.00 GB.
        ToolStripStatusLabel1.Text = FormatNumber(DownloadBar.Value / 1024, 2) & " GB of " & FormatNumber(DownloadBar.Maximum / 1024, 2) & " GB limit used."

    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://www.vendor.example/bum_screens.html")
    End Sub

    Private Sub PurchaseFullVersionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseFullVersionToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://www.vendor.example/bum_features.html")
    End Sub

    ''' <summary>
    ''' Forces the Today view back on and restores the status text that the bar's hover message
    ''' replaced.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Today.Checked = True
        ToolStripStatusLabel1.Text = "Trial Version limited to monitoring 100MB per day"
    End Sub
End Class
