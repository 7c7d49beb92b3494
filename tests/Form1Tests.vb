Public Class Form1Tests
    Private Shared Sub WriteReminder(ParamArray schedules As String()())
        Dim xml As String = "<reminder>"
        For Each s As String() In schedules
            xml &= String.Format("<schedule name=""{0}""><Date>{1}</Date><Hour>{2}</Hour><ToDo>{3}</ToDo></schedule>", s)
        Next
        IO.File.WriteAllText(Application.StartupPath & "/reminder.xml", xml & "</reminder>")
    End Sub

    <Fact>
    Public Sub StartListsEverySchedule()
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
        Dim days = Enumerable.Range(0, 32).Select(Function(i) New Date(2026, 11, 20).AddDays(i)).ToArray()
        WriteReminder(days.Select(Function(d) New String() {"s", Format(d, "dd-MM-yyyy"), "08:00:00", "x"}).ToArray())
        Using f As New Form1
            f.Show()
            Assert.Equal(days, f.MonthCalendar1.BoldedDates)
        End Using
    End Sub
End Class
