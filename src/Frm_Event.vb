Imports APC.Common

''' <summary>
''' The controller's event log. Button1 asks step 8 of MainWork_APC615 to read it, which
''' re-enables Button1; the records are then listed. Button2 asks step 9 to clear it.
''' </summary>
Public Class Frm_Event
    Inherits KeptForm

    Friend WithEvents Button1 As New Button
    Friend WithEvents Button2 As New Button
    Friend WithEvents ListView1 As New ListView

    Public Sub New()
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(560, 400)
        Button1.SetBounds(12, 12, 90, 25)
        Button2.SetBounds(108, 12, 90, 25)
        ListView1.SetBounds(12, 45, 536, 343)
        ListView1.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        ListView1.View = View.Details
        ListView1.FullRowSelect = True
        ListView1.GridLines = True
        ' The headers are left blank here. SetCaptions fills them in the current language, in the
        ' order number, type, item, date, time.
        ListView1.Columns.Add("", 50)
        ListView1.Columns.Add("", 100)
        ListView1.Columns.Add("", 200)
        ListView1.Columns.Add("", 90)
        ListView1.Columns.Add("", 80)
        Controls.AddRange(New Control() {Button1, Button2, ListView1})
        SetCaptions()
    End Sub

    Protected Overrides Sub SetCaptions()
        Text = LangText("事件记录", "事件記錄", "Event Log")
        Button1.Text = LangText("读取", "讀取", "Read")
        Button2.Text = LangText("清除", "清除", "Clear")
        ' The array form of LangText picks one whole header set, and each set must keep the five
        ' columns in the order they were added.
        Dim Cols() As String = LangText({"序号", "类型", "项目", "日期", "时间"}, {"序號", "類型", "項目", "日期", "時間"}, {"No.", "Type", "Item", "Date", "Time"})
        For i As Integer = 0 To 4
            ListView1.Columns(i).Text = Cols(i)
        Next
    End Sub

    ''' <summary>
    ''' Lists EventRecord, which may be Nothing or empty.
    ''' </summary>
    Public Sub ShowRecords()
        ' Suspends redrawing while the list is rebuilt, so a long log does not repaint once per
        ' row.
        ListView1.BeginUpdate()
        ListView1.Items.Clear()
        If EventRecord IsNot Nothing Then
            For i As Integer = 0 To EventRecord.Length - 1
                ' The first column is a 1-based sequence number in the order the records were
                ' read, not a value taken from the controller.
                Dim Item As New ListViewItem(CStr(i + 1))
                Item.SubItems.Add(EventRecord(i).EventType)
                Item.SubItems.Add(EventRecord(i).EventItem)
                Item.SubItems.Add(EventRecord(i).EventDate)
                Item.SubItems.Add(EventRecord(i).EventTime)
                ListView1.Items.Add(Item)
            Next
        End If
        ListView1.EndUpdate()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Button1.Enabled = False
        ' Button1 stays disabled until the read step enables it again, which blocks repeat
        ' requests and, through EnabledChanged, lists the new records.
        ComCmd.ReadEventLog = True
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        ' Clearing does not touch the list, which keeps the old records until the next read.
        ComCmd.ClrEventLog = True
    End Sub

    Private Sub Button1_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.EnabledChanged
        ' EnabledChanged also fires when Button1 is disabled; only the change back to enabled
        ' lists the records.
        If Button1.Enabled Then ShowRecords()
    End Sub
End Class
