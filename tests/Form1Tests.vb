''' <summary>
''' Tests drive Form1 through the reminder.xml file in the application's startup folder. Each test
''' first writes that file with WriteReminder, or deletes it, and only then creates and shows a
''' form. It then checks the form's tree views, calendar, grid, label and panel. Behaviour that
''' depends on Form1's timer is observed by running the message loop with Pump, and calendar clicks
''' are imitated with Pick.
''' </summary>
Public Class Form1Tests
    Private Shared Sub WriteReminder(ParamArray schedules As String()())
        Dim xml As String = "<reminder>"
        For Each s As String() In schedules
            xml &= String.Format("<schedule name=""{0}""><Date>{1}</Date><Hour>{2}</Hour><ToDo>{3}</ToDo></schedule>", s)
        Next
        ' The file is overwritten on every call, so a form that rereads it sees only the latest
        ' schedules.
        IO.File.WriteAllText(Application.StartupPath & "/reminder.xml", xml & "</reminder>")
    End Sub

    ' An Hour that cannot come round while a test runs.
    Private Shared ReadOnly PastHour As String = Format(Now.AddHours(-1), "HH:mm:ss")

    ' Runs the form's message loop, so Timer1 ticks, for the given time.
    Private Shared Sub Pump(span As TimeSpan)
        Dim until As Date = Now + span
        ' A span that is zero or negative pumps nothing.
        While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ' Picks a day on the calendar as a click does: selection first, then DateSelected.
    Private Shared Sub Pick(f As Form1, day As Date)
        f.MonthCalendar1.SetDate(day)
        ' SetDate only selects the day, so the protected OnDateSelected is invoked by reflection
        ' to run the form's DateSelected handling after it.
        GetType(MonthCalendar).GetMethod("OnDateSelected", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.MonthCalendar1, {New DateRangeEventArgs(day, day)})
    End Sub

    <Fact>
    Public Sub StartListsEverySchedule()
        ' With no file at all, the form must still open.
        IO.File.Delete(Application.StartupPath & "/reminder.xml")
        Using f As New Form1
            f.Show()
            Assert.True(f.Visible)
        End Using
        WriteReminder({"a", "01-02-2026", "08:00:00", "x"}, {"b", "03-04-2026", "09:00:00", "y"}, {"c", "05-06-2026", "10:00:00", "z"})
        Using f As New Form1
            f.Show()
            Dim root As TreeNode = f.TreeView1.Nodes(0)
            Assert.Equal("reminder", root.Text)
            Assert.Equal(3, root.Nodes.Count)
            Assert.Equal("Schedule : b", root.Nodes(1).Text)
            Assert.Equal({"Date : 03-04-2026", "Hour : 09:00:00", "ToDo : y"}, root.Nodes(1).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        End Using
    End Sub

    <Fact>
    Public Sub StartBoldsEveryScheduleDate()
        ' The 32 consecutive days run from 20 November to 21 December, so the bolding crosses a
        ' month boundary. BoldedDates must match in file order.
        Dim days = Enumerable.Range(0, 32).Select(Function(i) New Date(2026, 11, 20).AddDays(i)).ToArray()
        WriteReminder(days.Select(Function(d) New String() {"s", Format(d, "dd-MM-yyyy"), "08:00:00", "x"}).ToArray())
        Using f As New Form1
            f.Show()
            Assert.Equal(days, f.MonthCalendar1.BoldedDates)
        End Using
    End Sub

    <Fact>
    Public Sub TickListsTodaysSchedulesOnly()
        ' Both Hours are already past, so no alert box interrupts the pumping.
        WriteReminder({"today", Format(Today, "dd-MM-yyyy"), PastHour, "x"}, {"other", Format(Today.AddDays(1), "dd-MM-yyyy"), PastHour, "y"})
        Using f As New Form1
            f.Show()
            Pump(TimeSpan.FromSeconds(2.5))
            Assert.Equal({"Schedule : today"}, f.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.Equal(2, f.DataGridView1.RowCount)
            Assert.False(f.Label1.Visible)
            ' An emptied file must clear the tree and show Label1 on a later tick.
            WriteReminder()
            Pump(TimeSpan.FromSeconds(1.5))
            Assert.Equal(0, f.TreeView1.Nodes.Count)
            Assert.True(f.Label1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub TickAlertsOnlyTodaysScheduleAtItsHour()
        Dim at As Date = Now.AddSeconds(62)
        ' Rounding now plus 62 s down to the minute puts the due time 2 to 62 seconds ahead. For
        ' example, 10:15:30 becomes 10:16:32, then 10:16:00.
        at = at.Date.AddHours(at.Hour).AddMinutes(at.Minute)
        WriteReminder({"today", Format(at, "dd-MM-yyyy"), Format(at, "HH:mm:ss"), "due"}, {"other", Format(at.AddDays(1), "dd-MM-yyyy"), Format(at, "HH:mm:ss"), "not due"})
        Dim alerts As New List(Of String)
        ' Every 100 ms while Pump runs, each open box titled "Reminder Alert" has its private text
        ' recorded and is closed, so the loop keeps going.
        Using f As New Form1, closer As New Timer With {.Interval = 100, .Enabled = True}
            AddHandler closer.Tick, Sub()
                                        For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(b) b.Text = "Reminder Alert").ToArray()
                                            alerts.Add(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                                            box.Close()
                                        Next
                                    End Sub
            f.Show()
            ' Pumping until 3 s past the due minute gives the timer time to raise the alert.
            Pump(at.AddSeconds(3) - Now)
        End Using
        Assert.Equal({"due"}, alerts)
    End Sub

    <Fact>
    Public Sub PickingAnotherDayShowsItsSchedules()
        Dim other As Date = Today.AddDays(1)
        WriteReminder({"today", Format(Today, "dd-MM-yyyy"), PastHour, "x"}, {"other", Format(other, "dd-MM-yyyy"), PastHour, "y"})
        Using f As New Form1
            f.Show()
            Pick(f, other)
            Assert.True(f.Panel1.Visible)
            ' Another day's schedules appear in TreeView2 inside Panel1, and picking today hides
            ' the panel again.
            Assert.Equal({"Schedule : other"}, f.TreeView2.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Pick(f, Today)
            Assert.False(f.Panel1.Visible)
        End Using
    End Sub
End Class
