Imports Bandwidth_Usage_Monitor

Public Class DailyDataTests
    <Fact>
    Sub PeriodViewsSumTheirRowsOfDailyXml()
        RunOnNewThread(Sub()
                           ' Day 01 of this month, or 02 when today is the 1st, so the key is in
                           ' this month but never equals TodayKey.
                           Dim otherDayThisMonth = Now.ToString("yyyyMM") & If(Now.Day = 1, "02", "01")
                           ' The 15th of January, or of February when it is January, so the row is
                           ' in this year but never in this month.
                           Dim otherMonthThisYear = Now.ToString("yyyy") & If(Now.Month = 1, "02", "01") & "15"
                           ' The amounts double from row to row, so each period's sum shows which
                           ' rows it took. Today gives 1000, month gives 1000+2000=3000, year adds
                           ' 4000 for 7000, and all time adds last year's 8000 for 15000. Out is
                           ' always a tenth of in.
                           WriteDaily((TodayKey, 1000, 100), (otherDayThisMonth, 2000, 200), (otherMonthThisYear, 4000, 400), ((Now.Year - 1) & "1231", 8000, 800))
                           WriteSettings()
                           Dim main = StartTests.StartMainForm()
                           ' The Today view is the one selected at start, so only today's row is
                           ' summed.
                           Assert.Equal(("1000", "100"), (main.RptIn.Text, main.RptOut.Text))
                           main.month.Checked = True
                           Assert.Equal(("3000", "300"), (main.RptIn.Text, main.RptOut.Text))
                           main.year.Checked = True
                           Assert.Equal(("7000", "700"), (main.RptIn.Text, main.RptOut.Text))
                           main.alltime.Checked = True
                           Assert.Equal(("15000", "1500"), (main.RptIn.Text, main.RptOut.Text))
                           ' Coming back to Today must show 1000 again, so each view sums the file
                           ' afresh rather than adding to the last view's figures.
                           main.Today.Checked = True
                           Assert.Equal(("1000", "100"), (main.RptIn.Text, main.RptOut.Text))
                       End Sub)
    End Sub

    <Fact>
    Sub SavingKeepsOneRowADayWithTheLargerTotals()
        RunOnNewThread(Sub()
                           ' AddDays keeps the key valid across month and year boundaries.
                           Dim yesterday = Now.AddDays(-1).ToString("yyyyMMdd")
                           WriteDaily((yesterday, 5000, 500))
                           WriteSettings()
                           Dim main = StartTests.StartMainForm()
                           ' With no row for today yet, a save is expected to add a zero row for
                           ' today after yesterday's and leave that row untouched.
                           CallHandler(main, "SaveTimer_Tick")
                           Assert.Equal({(yesterday, "5000", "500"), (TodayKey, "0", "0")}, ReadDaily())

                           main.DailyIn.Text = "700"
                           main.DailyOut.Text = "40"
                           ' Higher totals in the text boxes replace today's saved row.
                           CallHandler(main, "SaveTimer_Tick")
                           Assert.Equal({(yesterday, "5000", "500"), (TodayKey, "700", "40")}, ReadDaily())

                           ' 600 is below the saved 700. The file keeps 700, and the text box is
                           ' put back to 700, so a save never lowers a day's stored totals.
                           main.DailyIn.Text = "600"
                           CallHandler(main, "SaveTimer_Tick")
                           Assert.Equal({(yesterday, "5000", "500"), (TodayKey, "700", "40")}, ReadDaily())
                           Assert.Equal("700", main.DailyIn.Text)
                       End Sub)
    End Sub

    <Fact>
    Sub ReportsShowTheYearByMonthAndAMonthByDay()
        RunOnNewThread(Sub()
                           Dim year = Now.Year.ToString
                           ' 2^30 bytes, so the report's GB figures come out as whole numbers and
                           ' halves.
                           Const GB As Double = 1073741824
                           ' This March has two days, 1.5+1 = 2.5 in and 0.5+0 out. July has 2 in
                           ' and 1 out. Last year's March must not add to this year's.
                           WriteDaily((year & "0305", 1.5 * GB, 0.5 * GB), (year & "0320", GB, 0), (year & "0701", 2 * GB, GB), ((Now.Year - 1) & "0310", GB, 0))
                           WriteSettings()
                           Dim main = StartTests.StartMainForm()
                           main.ReportsToolStripMenuItem.PerformClick()
                           ' Single fails unless exactly one Reports form is open.
                           Dim reports = Application.OpenForms.OfType(Of Reports).Single
                           ' The year list holds each year with data once, newest first, and the
                           ' current year is selected.
                           Assert.Equal({year, (Now.Year - 1).ToString}, reports.cmb_Year.Items.Cast(Of String))
                           Assert.Equal(year, reports.cmb_Year.SelectedItem)
                           Dim table = DirectCast(reports.DG.DataSource, DataTable)
                           ' Month rows are indexed from January at 0, so March is row 2 and July
                           ' is row 6. A month with no rows shows 0.00.
                           Assert.Equal({"March", "2.50", "0.50"}, table.Rows(2).ItemArray)
                           Assert.Equal({"July", "2.00", "1.00"}, table.Rows(6).ItemArray)
                           Assert.Equal({"January", "0.00", "0.00"}, table.Rows(0).ItemArray)
                           ' Row 13 sums the months: 2.5+2 = 4.5 in and 0.5+1 = 1.5 out. Its
                           ' format has no fixed two decimals.
                           Assert.Equal({"Yearly Total", "4.5", "1.5"}, table.Rows(13).ItemArray)

                           ' Index 2 picks March. The button rebuilds the table with one row per
                           ' day of that month.
                           reports.cmb_Month.SelectedIndex = 2
                           reports.Button1.PerformClick()
                           table = DirectCast(reports.DG.DataSource, DataTable)
                           ' Days are written dd/MM/yyyy, in date order.
                           Assert.Equal({"05/03/" & year, "1.50", "0.50"}, table.Rows(0).ItemArray)
                           Assert.Equal({"20/03/" & year, "1.00", "0.00"}, table.Rows(1).ItemArray)
                           ' 1.5+1.0 = 2.5 in and 0.5 out, in row 3.
                           Assert.Equal({"Monthly Total", "2.5", "0.5"}, table.Rows(3).ItemArray)
                       End Sub)
    End Sub
End Class
