''' <summary>
''' Reads a daily usage XML file from the user's Documents folder and shows it in the grid DG,
''' either as monthly totals for the chosen year or as one row per day for the chosen month. Each
''' method re-reads the file into two DataSets: one supplies the source rows, and the other is
''' emptied and refilled with blank rows so the grid keeps the file's column schema. Column 0 is a
''' date key read as year (characters 1–4), month (5–6) and day (7–8). Columns 1 and 2 are byte
''' counts shown in GB. Load fills the year list and calls All_Months, while Button1 picks the
''' monthly or daily view.
''' </summary>
Public Class Reports
    Private Sub Reports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim daily_ds As New DataSet
        daily_ds.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Bandwidth Usage Monitor\daily.xml")
        ' All_Months builds month rows only when the selected item's text is All Months.
        cmb_Month.SelectedIndex = 12
        For i = 0 To daily_ds.Tables(0).Rows.Count - 1
            ' The first row adds its year and selects it. Later rows add a year only if it is not
            ' yet listed, so the years appear in file order.
            If i = 0 Then
                cmb_Year.Items.Add(Mid(daily_ds.Tables(0).Rows(i).Item(0), 1, 4))
                cmb_Year.SelectedIndex = 0
            End If
            If Not cmb_Year.Items.Contains(Mid(daily_ds.Tables(0).Rows(i).Item(0), 1, 4)) Then cmb_Year.Items.Add(Mid(daily_ds.Tables(0).Rows(i).Item(0), 1, 4))
        Next
        daily_ds.Dispose()
        All_Months()
    End Sub

    Private Sub All_Months()
        Dim j As Integer
        Dim daily_ds As New DataSet
        Dim ds_reports As New DataSet
        daily_ds.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Bandwidth Usage Monitor\daily.xml")
        ds_reports.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Bandwidth Usage Monitor\daily.xml")
        Dim received_sum As Double = 0
        Dim sent_sum As Double = 0
        ds_reports.Tables(0).Rows.Clear()
        ' Fifteen blank rows hold the month rows plus the total row.
        For i = 0 To 14
            ds_reports.Tables(0).Rows.Add()
        Next
        If cmb_Month.SelectedItem = "All Months" Then
            For j = 0 To cmb_Month.Items.Count - 2
                Dim received As Double = 0
                Dim sent As Double = 0
                For i = 0 To daily_ds.Tables(0).Rows.Count - 1
                    ' Month number minus one must equal j, so a key starting 202403 counts toward
                    ' j = 2.
                    If cmb_Year.SelectedItem = Mid(daily_ds.Tables(0).Rows(i).Item(0), 1, 4) And j = CInt(Mid(daily_ds.Tables(0).Rows(i).Item(0), 5, 2)) - 1 Then
                        received = received + daily_ds.Tables(0).Rows(i).Item(1)
                        sent = sent + daily_ds.Tables(0).Rows(i).Item(2)
                        ' The yearly total adds each day's GB figure after rounding it to two
                        ' places. It can therefore differ from the month rows: two days of 0.004
                        ' GB each give a total of 0.00, while their month shows 0.01.
                        received_sum = received_sum + FormatNumber(daily_ds.Tables(0).Rows(i).Item(1) / 1073741824, 2)
                        sent_sum = sent_sum + FormatNumber(daily_ds.Tables(0).Rows(i).Item(2) / 1073741824, 2)
                    End If
                Next
                ds_reports.Tables(0).Rows(j).Item(0) = cmb_Month.Items.Item(j)
                ds_reports.Tables(0).Rows(j).Item(1) = FormatNumber(received / 1073741824, 2)
                ds_reports.Tables(0).Rows(j).Item(2) = FormatNumber(sent / 1073741824, 2)
            Next
        End If
        ' After the loop, j equals Items.Count - 1, so the total lands one row further on. If All
        ' Months is not selected, j stays 0 and the total goes in row 1.
        j = j + 1
        ds_reports.Tables(0).Rows(j).Item(0) = "Yearly Total"
        ds_reports.Tables(0).Rows(j).Item(1) = received_sum
        ds_reports.Tables(0).Rows(j).Item(2) = sent_sum
        DG.DataSource = ds_reports.Tables(0)
        DG.Columns(0).HeaderText = "Month"
        DG.Columns(1).HeaderText = "Recd. (GB)"
        DG.Columns(2).HeaderText = "Sent (GB)"
        daily_ds.Dispose()
        ds_reports.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim daily_ds As New DataSet
        Dim ds_reports As New DataSet
        daily_ds.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Bandwidth Usage Monitor\daily.xml")
        ds_reports.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Bandwidth Usage Monitor\daily.xml")
        ds_reports.Tables(0).Rows.Clear()
        ' Thirty-four rows cover up to 31 days, one skipped row and the total.
        For i = 0 To 33
            ds_reports.Tables(0).Rows.Add()
        Next
        Dim received_sum As Double = 0
        Dim sent_sum As Double = 0
        If cmb_Month.SelectedItem = "All Months" Then
            All_Months()
            Exit Sub
        End If
        Dim j As Integer = 0
        For i = 0 To daily_ds.Tables(0).Rows.Count - 1
            If cmb_Year.SelectedItem = Mid(daily_ds.Tables(0).Rows(i).Item(0), 1, 4) And cmb_Month.SelectedIndex = CInt(Mid(daily_ds.Tables(0).Rows(i).Item(0), 5, 2)) - 1 Then
                ' A key such as 20240315 is shown as 15/03/2024.
                ds_reports.Tables(0).Rows(j).Item(0) = Mid(daily_ds.Tables(0).Rows(i).Item(0), 7, 2) + "/" + Mid(daily_ds.Tables(0).Rows(i).Item(0), 5, 2) + "/" + Mid(daily_ds.Tables(0).Rows(i).Item(0), 1, 4)
                ds_reports.Tables(0).Rows(j).Item(1) = FormatNumber(daily_ds.Tables(0).Rows(i).Item(1) / 1073741824, 2)
                ds_reports.Tables(0).Rows(j).Item(2) = FormatNumber(daily_ds.Tables(0).Rows(i).Item(2) / 1073741824, 2)
                j = j + 1
                received_sum = received_sum + FormatNumber(daily_ds.Tables(0).Rows(i).Item(1) / 1073741824, 2)
                sent_sum = sent_sum + FormatNumber(daily_ds.Tables(0).Rows(i).Item(2) / 1073741824, 2)
            End If
        Next
        ' Adding one more leaves a blank row between the last day and the total. With 31 days, the
        ' total sits in row 32.
        j = j + 1
        ds_reports.Tables(0).Rows(j).Item(0) = "Monthly Total"
        ds_reports.Tables(0).Rows(j).Item(1) = received_sum
        ds_reports.Tables(0).Rows(j).Item(2) = sent_sum
        DG.DataSource = ds_reports.Tables(0)
        DG.Columns(0).HeaderText = "Day"
        DG.Columns(1).HeaderText = "Recd. (GB)"
        DG.Columns(2).HeaderText = "Sent (GB)"
    End Sub
End Class
