Imports APC.Common

''' <summary>
''' The main window: opens the link, runs MainWork_APC615 on its timer, shows one page at a time
''' in fr and sets the requests that the cycle serves.
''' </summary>
Public Class Frm_Main
    Inherits Form

    Friend WithEvents MenuStrip1 As New MenuStrip
    Friend WithEvents Mnu_File As New ToolStripMenuItem
    Friend WithEvents Mnu_Connect As New ToolStripMenuItem
    Friend WithEvents Mnu_Exit As New ToolStripMenuItem
    Friend WithEvents Mnu_Pages As New ToolStripMenuItem
    Friend WithEvents Mnu_GensState As New ToolStripMenuItem
    Friend WithEvents Mnu_Pump As New ToolStripMenuItem
    Friend WithEvents Mnu_AltConfig As New ToolStripMenuItem
    Friend WithEvents Mnu_Level As New ToolStripMenuItem
    Friend WithEvents Mnu_Controller As New ToolStripMenuItem
    Friend WithEvents Mnu_ReadConfig As New ToolStripMenuItem
    Friend WithEvents Mnu_WriteConfig As New ToolStripMenuItem
    Friend WithEvents Mnu_Event As New ToolStripMenuItem
    Friend WithEvents Mnu_Factory As New ToolStripMenuItem
    Friend WithEvents Mnu_Translate As New ToolStripMenuItem
    Friend WithEvents Mnu_Language As New ToolStripMenuItem
    ''' <summary>
    ''' These three captions stay the same in every language, since Linguister only changes their
    ''' Checked state, so each language can be found whichever one is active.
    ''' </summary>
    Friend WithEvents Mnu_Chinese As New ToolStripMenuItem("简体中文(&S)")
    Friend WithEvents Mnu_Traditional As New ToolStripMenuItem("繁體中文(&T)")
    Friend WithEvents Mnu_English As New ToolStripMenuItem("English(&E)")
    Friend WithEvents Panel1 As New Panel
    Friend WithEvents StatusStrip1 As New StatusStrip
    Friend WithEvents Lbl_Link As New ToolStripStatusLabel
    Friend WithEvents ToolStripProgressBar1 As New ToolStripProgressBar
    ''' <summary>
    ''' Drives the work cycle; because each tick stops and restarts it, the 100 ms interval is the
    ''' pause between the end of one step and the start of the next, not a fixed rate.
    ''' </summary>
    Friend WithEvents Timer1 As New Timer

    Public Sub New()
        Text = "APC615"
        ClientSize = New Size(1060, 720)
        StartPosition = FormStartPosition.CenterScreen
        Mnu_File.DropDownItems.AddRange(New ToolStripItem() {Mnu_Connect, Mnu_Exit})
        Mnu_Pages.DropDownItems.AddRange(New ToolStripItem() {Mnu_GensState, Mnu_Pump, Mnu_AltConfig, Mnu_Level})
        Mnu_Controller.DropDownItems.AddRange(New ToolStripItem() {Mnu_ReadConfig, Mnu_WriteConfig, Mnu_Event, Mnu_Factory, Mnu_Translate})
        Mnu_Language.DropDownItems.AddRange(New ToolStripItem() {Mnu_Chinese, Mnu_Traditional, Mnu_English})
        MenuStrip1.Items.AddRange(New ToolStripItem() {Mnu_File, Mnu_Pages, Mnu_Controller, Mnu_Language})
        Panel1.Dock = DockStyle.Fill
        Panel1.AutoScroll = True
        ToolStripProgressBar1.Visible = False
        StatusStrip1.Items.AddRange(New ToolStripItem() {Lbl_Link, ToolStripProgressBar1})
        ' Panel1 is first in the collection, so it is docked last and fills only the space left
        ' after the status strip and menu strip take their edges.
        Controls.AddRange(New Control() {Panel1, StatusStrip1, MenuStrip1})
        MainMenuStrip = MenuStrip1
        Timer1.Interval = 100
    End Sub

    Private Sub Frm_Main_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        CreateConfigBlocks()
        ' The status-strip bar is handed to ProgressBar while still hidden; other windows, such as
        ' the language writer, make it visible when they need it.
        ProgressBar = ToolStripProgressBar1
        Linguister()
        OpenLink()
        ShowPage(New Frm_GensState)
        ' The timer starts last, so the first cycle step runs only after CreateConfigBlocks and
        ' OpenLink have run and the first page is shown.
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' The timer stops while a step runs, because an exchange waits with DoEvents and a message
    ''' box or the password dialog may open inside it.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Try
            MainWork_APC615()
        Finally
            ' Runs in Finally so the link state is refreshed even when the step throws; either
            ' Com_Err or ComData_Err being set shows failed.
            Lbl_Link.Text = LangText("连接: ", "連接: ", "Link: ") & If(Com_Err Or ComData_Err, LangText("失败", "失敗", "failed"), LangText("正常", "正常", "OK"))
            ' Restarting here keeps the cycle going after an exception, which still propagates
            ' once this block ends.
            Timer1.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Closes the page shown in fr, which keeps its edits, and shows the next one in its place.
    ''' </summary>
    Private Sub ShowPage(ByVal Page As Form)
        ' fr is closed without a null check, so it must already hold a form, including on the
        ' first call from Frm_Main_Load.
        fr.Close()
        fr.Dispose()
        fr = Page
        ' A form must stop being top-level before it can be added to Panel1's controls, and its
        ' border is removed so it sits inside the main window.
        fr.TopLevel = False
        fr.FormBorderStyle = FormBorderStyle.None
        Panel1.Controls.Add(fr)
        fr.Show()
    End Sub

    Private Sub Mnu_Connect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mnu_Connect.Click
        OpenLink()
        ' After the link is reopened WorkNum goes back to 0, so MainWork_APC615 starts again from
        ' that value rather than where it left off.
        WorkNum = 0
    End Sub

    Private Sub Mnu_Exit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mnu_Exit.Click
        Close()
    End Sub

    Private Sub Mnu_GensState_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mnu_GensState.Click
        ShowPage(New Frm_GensState)
    End Sub

    Private Sub Mnu_Pump_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mnu_Pump.Click
        ShowPage(New Frm_Pump)
    End Sub

    Private Sub Mnu_AltConfig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mnu_AltConfig.Click
        ShowPage(New Frm_AltConfig)
    End Sub

    Private Sub Mnu_Level_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mnu_Level.Click
        ShowPage(New Frm_Sensor_Level)
    End Sub

    Private Sub Mnu_ReadConfig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mnu_ReadConfig.Click
        ' Only raises a request flag; the read itself happens on a later timer tick when
        ' MainWork_APC615 serves it.
        ComCmd.RConfig = True
    End Sub

    Private Sub Mnu_WriteConfig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mnu_WriteConfig.Click
        ComCmd.WConfig = True
    End Sub

    Private Sub Mnu_Event_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mnu_Event.Click
        ' A single shared window is shown and activated, so a second click brings the existing one
        ' to the front instead of opening another.
        APC615Frm_Event.Show()
        APC615Frm_Event.Activate()
    End Sub

    Private Sub Mnu_Factory_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mnu_Factory.Click
        ' Unlike the event log, a new window is built on each click, so several can be open at
        ' once.
        Dim Factory As New Frm_Factory
        Factory.Show()
    End Sub

    Private Sub Mnu_Translate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mnu_Translate.Click
        APC615Frm_Translate.Show()
        APC615Frm_Translate.Activate()
    End Sub

    ''' <summary>
    ''' One handler serves all three items; anything that is not the simplified or traditional item
    ''' falls to English.
    ''' </summary>
    Private Sub Mnu_Language_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mnu_Chinese.Click, Mnu_Traditional.Click, Mnu_English.Click
        If sender Is Mnu_Chinese Then
            Language = _Language.Chinese
        ElseIf sender Is Mnu_Traditional Then
            Language = _Language.ChineseTraditional
        Else
            Language = _Language.English
        End If
        Linguister()
    End Sub

    ''' <summary>
    ''' Each language item is checked only when it matches Language, then every menu caption is set
    ''' again for that language.
    ''' </summary>
    Private Sub Linguister()
        Mnu_Chinese.Checked = (Language = _Language.Chinese)
        Mnu_Traditional.Checked = (Language = _Language.ChineseTraditional)
        Mnu_English.Checked = (Language = _Language.English)
        Mnu_File.Text = LangText("文件(&F)", "文件(&F)", "&File")
        Mnu_Connect.Text = LangText("连接(&C)", "連接(&C)", "&Connect")
        Mnu_Exit.Text = LangText("退出(&X)", "退出(&X)", "E&xit")
        Mnu_Pages.Text = LangText("页面(&P)", "頁面(&P)", "&Pages")
        Mnu_GensState.Text = LangText("机组状态(&U)", "機組狀態(&U)", "&Unit state")
        Mnu_Pump.Text = LangText("水泵(&P)", "水泵(&P)", "&Pump")
        Mnu_AltConfig.Text = LangText("选择性配置(&A)", "選擇性配置(&A)", "&Alternative configuration")
        Mnu_Level.Text = LangText("燃油位传感器(&L)", "燃油位傳感器(&L)", "Fuel &level sensor")
        Mnu_Controller.Text = LangText("控制器(&C)", "控制器(&C)", "&Controller")
        Mnu_ReadConfig.Text = LangText("读取配置(&R)", "讀取配置(&R)", "&Read configuration")
        Mnu_WriteConfig.Text = LangText("写入配置(&W)", "寫入配置(&W)", "&Write configuration")
        Mnu_Event.Text = LangText("历史记录(&E)", "歷史記錄(&E)", "&Event log")
        Mnu_Factory.Text = LangText("出厂数据(&F)", "出廠數據(&F)", "&Factory data")
        Mnu_Translate.Text = LangText("语言字符串(&S)", "語言字符串(&S)", "Language &strings")
        Mnu_Language.Text = LangText("语言(&L)", "語言(&L)", "&Language")
    End Sub

    Private Sub Frm_Main_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' The timer stops before the port closes so no tick can run a step on a closed link; COM
        ' is tested because it may be Nothing here.
        Timer1.Stop()
        If COM IsNot Nothing Then COM.Close()
    End Sub
End Class
