Imports System.Xml
Public Class Form1
    ''' <summary>
    ''' Shared flag used while scanning one schedule's children: it turns True at a Date child that
    ''' matches the target day and is reset to False at the start of each schedule.
    ''' </summary>
    Dim XAda As Boolean = False
    Dim dokumen As New Xml.XmlDocument
    Dim xFile As String = Application.StartupPath + "/reminder.xml"

    ''' <summary>
    ''' Returns whether the file exists and, if it does, reloads dokumen, so a caller that gets True
    ''' reads fresh content; on False, dokumen keeps whatever it last held.
    ''' </summary>
    Public Function cekFile() As Boolean
        If My.Computer.FileSystem.FileExists(xFile) Then
            dokumen.Load(xFile)
            cekFile = True
        Else
            cekFile = False
        End If
    End Function

    ''' <summary>
    ''' Rebuilds TreeView1 and the grid from the file so that they show only schedules dated today,
    ''' or shows Label1 when the file is missing or the root has no children.
    ''' </summary>
    Public Sub loadTree()
        Me.Label1.Visible = False
        Dim rn As TreeNode
        Dim rni As XmlNode, ni As TreeNode, insideNode As XmlNode, childNode As TreeNode
        dokumen.Load(xFile)
        If cekFile() = True Then
            If dokumen.DocumentElement.ChildNodes.Count >= 1 Then
                rn = New TreeNode(dokumen.DocumentElement.Name)
                With Me.TreeView1
                    .Nodes.Clear()
                    .Nodes.Add(rn)
                    Me.DataGridView1.Rows.Clear()
                    For Each rni In dokumen.DocumentElement.ChildNodes
                        ' Each schedule element must carry at least one attribute, since the first
                        ' one supplies the node's label.
                        ni = New TreeNode("Schedule : " + rni.Attributes(0).Value)
                        For Each insideNode In rni.ChildNodes
                            If insideNode.Name = "Date" Then
                                If Format(Now.Date, "dd-MM-yyyy") = insideNode.InnerText Then
                                    ' A schedule node joins the tree only when its Date equals
                                    ' today, but its child nodes are built either way, so nodes
                                    ' for other days are built and then dropped.
                                    rn.Nodes.Add(ni)
                                    Me.DataGridView1.Rows.Add(insideNode.InnerText)
                                End If
                            End If
                            childNode = New TreeNode(insideNode.Name + " : " + insideNode.InnerText)
                            ni.Nodes.Add(childNode)
                        Next
                    Next
                    .ExpandAll()
                End With
            Else
                Me.TreeView1.Nodes.Clear()
                Me.Label1.Visible = True
            End If
        Else
            Me.TreeView1.Nodes.Clear()
            Me.Label1.Visible = True
        End If
    End Sub


    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        If cekFile() = True Then
            Dim textT As String
            Dim textI As String
            If dokumen.DocumentElement.ChildNodes.Count >= 1 Then
                For Each xnode1 As XmlNode In dokumen.DocumentElement.ChildNodes
                    XAda = False
                    For Each xnode2 As XmlNode In xnode1.ChildNodes
                        If xnode2.Name = "Date" Then
                            If Format(Now.Date, "dd-MM-yyyy") = xnode2.InnerText Then
                                XAda = True
                            End If
                        End If
                        If XAda = True Then
                            If xnode2.Name = "Hour" Then
                                ' Keeps the first five characters of the Hour text, so "08:15:00"
                                ' becomes "08:15" to match the "HH:mm" format.
                                textT = textT & Mid(xnode2.InnerText, 1, 5) & ","
                            End If
                            If xnode2.Name = "ToDo" Then
                                textI = textI & xnode2.InnerText & "~~~"
                            End If
                        End If
                    Next
                Next
            End If
            If textT <> "" Then
                Dim waktu() As String
                Dim nilwa() As String
                waktu = Split(textT, ",")
                nilwa = Split(textI, "~~~")
                For i As Integer = 0 To UBound(waktu)
                    ' The seconds test makes the alert fire only on a tick that falls in second 00
                    ' of the matching minute, so a minute normally yields one alert rather than
                    ' one per tick.
                    If Format(Now, "HH:mm") = waktu(i) And Format(Now, "ss") = "00" Then
                        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk)
                        MessageBox.Show(nilwa(i), "Reminder Alert")
                    End If
                Next
            End If
            Call loadTree()
        End If
    End Sub


    ''' <summary>
    ''' Fills TreeView1 with every schedule, whatever its date, and puts each Date into the grid,
    ''' then bolds those dates on MonthCalendar1.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rn As TreeNode

        Dim rni As XmlNode, ni As TreeNode, insideNode As XmlNode, childNode As TreeNode
        ' AndAlso keeps DocumentElement from being read unless cekFile has just loaded the file.
        If cekFile() = True AndAlso dokumen.DocumentElement.ChildNodes.Count >= 1 Then
            rn = New TreeNode(dokumen.DocumentElement.Name)
            With Me.TreeView1
                .Nodes.Add(rn)
                For Each rni In dokumen.DocumentElement.ChildNodes
                    ni = New TreeNode("Schedule : " + rni.Attributes(0).Value)
                    rn.Nodes.Add(ni)
                    For Each insideNode In rni.ChildNodes
                        childNode = New TreeNode(insideNode.Name + " : " + insideNode.InnerText)
                        ni.Nodes.Add(childNode)
                        If insideNode.Name = "Date" Then
                            Me.DataGridView1.Rows.Add(insideNode.InnerText)
                        End If
                    Next

                Next

                .ExpandAll()
            End With

        End If

        Call cekFile()
        ' The loop below runs from row 0 to RowCount - 2, which leaves out the last grid row: with
        ' 4 rows, jml is 2 and rows 0, 1 and 2 are parsed.
        Label2.Text = DataGridView1.RowCount - 2
        Dim jml As Integer = CInt(Label2.Text)

        For i As Integer = 0 To jml
            ' The cell's text is read as dd-MM-yyyy, whatever the culture.
            DateTimePicker0.Value = Date.ParseExact(DataGridView1.Rows(i).Cells(0).Value, "dd-MM-yyyy", Globalization.CultureInfo.InvariantCulture)
            ' Each parsed Date is added to the calendar's bold list, and the view is refreshed
            ' after each addition.
            Me.MonthCalendar1.AddBoldedDate(DateTimePicker0.Value)
            Me.MonthCalendar1.UpdateBoldedDates()
        Next
    End Sub

    Private Sub MonthCalendar1_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected
        DateTimePicker2.Value = MonthCalendar1.SelectionStart
        ' SelectionStart carries no time of day, so this compares the chosen day with today. Any
        ' other day opens Panel1, while today hides it.
        If Date.Compare(Me.DateTimePicker2.Value, Date.Today) <> 0 Then
            Me.Panel1.Visible = True
            ' Repeats the timer's alert check with Hours taken from the selected day, but still
            ' compares them with the current clock time.
            If cekFile() = True Then
                Dim textT As String
                Dim textI As String
                If dokumen.DocumentElement.ChildNodes.Count >= 1 Then
                    For Each xnode1 As XmlNode In dokumen.DocumentElement.ChildNodes
                        XAda = False
                        For Each xnode2 As XmlNode In xnode1.ChildNodes
                            If xnode2.Name = "Date" Then
                                ' The selected day is formatted day first, as Date is stored.
                                If Format(Me.DateTimePicker2.Value, "dd-MM-yyyy") = xnode2.InnerText Then
                                    XAda = True
                                End If
                            End If
                            If XAda = True Then
                                If xnode2.Name = "Hour" Then
                                    textT = textT & Mid(xnode2.InnerText, 1, 5) & ","
                                End If
                                If xnode2.Name = "ToDo" Then
                                    textI = textI & xnode2.InnerText & "~~~"
                                End If
                            End If
                        Next
                    Next
                End If
                If textT <> "" Then
                    Dim waktu() As String
                    Dim nilwa() As String
                    waktu = Split(textT, ",")
                    nilwa = Split(textI, "~~~")
                    For i As Integer = 0 To UBound(waktu)
                        If Format(Now, "HH:mm") = waktu(i) And Format(Now, "ss") = "00" Then
                            My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk)
                            MessageBox.Show(nilwa(i), "Reminder Alert")
                        End If
                    Next
                End If
                Dim rn As TreeNode
                Dim rni As XmlNode, ni As TreeNode, insideNode As XmlNode, childNode As TreeNode
                ' Builds TreeView2 as loadTree builds TreeView1, except that schedules are kept by
                ' the selected day and the grid is left alone.
                dokumen.Load(xFile)
                If cekFile() = True Then
                    If dokumen.DocumentElement.ChildNodes.Count >= 1 Then
                        rn = New TreeNode(dokumen.DocumentElement.Name)
                        Me.TreeView2.Nodes.Clear()
                        Me.TreeView2.Nodes.Add(rn)
                        For Each rni In dokumen.DocumentElement.ChildNodes
                            ni = New TreeNode("Schedule : " + rni.Attributes(0).Value)
                            For Each insideNode In rni.ChildNodes
                                If insideNode.Name = "Date" Then
                                    If Format(Me.DateTimePicker2.Value, "dd-MM-yyyy") = insideNode.InnerText Then
                                        ' Only a schedule whose Date equals the selected day is
                                        ' attached to the root. Its children are still created for
                                        ' every schedule.
                                        rn.Nodes.Add(ni)
                                    End If

                                End If
                                childNode = New TreeNode(insideNode.Name + " : " + insideNode.InnerText)
                                ni.Nodes.Add(childNode)
                            Next
                        Next
                        Me.TreeView2.ExpandAll()
                    Else
                        Me.TreeView2.Nodes.Clear()
                        Me.Label1.Visible = True
                    End If
                Else
                    Me.TreeView2.Nodes.Clear()
                    Me.Label1.Visible = True
                End If
            End If
        Else
            ' Choosing today resets the picker to today and hides the panel of other-day
            ' schedules.
            Me.DateTimePicker2.Value = Date.Today
            Me.Panel1.Visible = False
        End If
    End Sub
End Class
