''' <summary>One test for each job the program offers, through Form1 as the program shows it.</summary>
Public Class JobTests
    Inherits FormTest

    <Fact()> _
    Public Sub StartOpensOnMixiAndCountsTheLaunch()
        ' The launch time is shown only to the second; if the clock passes a second boundary
        ' during Start, either the before or the after time is accepted.
        Dim before As Date = Now
        Start()
        Dim after As Date = Now

        Assert.Equal("Ver 0.50 - 2011.06.17", Form.VersionLabel.Text)
        Assert.Equal(My.Settings.BCColormixi, Form.BackColor)
        Assert.Equal("今日の起動回数は1回です。", Form.Label6.Text)
        Assert.Equal("今までの起動回数は1回です。", Form.Label3.Text)
        Assert.Contains(Form.Label1.Text, {"今回の起動時刻は" & before.ToString("HH:mm:ss") & "です。", "今回の起動時刻は" & after.ToString("HH:mm:ss") & "です。"})
        Assert.Equal("今までの累計起動時間は0時間0分0秒です。", Form.Label4.Text)
        Assert.Equal("今日の使用時間は累計0時間0分0秒です。", Form.Label5.Text)
        Assert.Equal("http://mixi.jp/", Form.WebBrowser1.Url.ToString)
        Assert.Equal("http://mixi.jp/" & HINT, Form.TextBox1.Text)
        Assert.True(Directory.Exists(SettingFolder))
    End Sub

    <Fact()> _
    Public Sub TimerRefreshesTheSessionTime()
        Start()
        ' Polling with DoEvents for up to 3 seconds lets the 200 ms timer tick; the totals also
        ' read one second because this first launch starts them from zero.
        Dim deadline As Date = Now.AddSeconds(3)
        Do Until Form.Label2.Text = "今回の使用時間は0時間0分1秒です。" OrElse Now > deadline
            Application.DoEvents()
        Loop

        Assert.Equal(200, Form.Timer1.Interval)
        Assert.Equal("今回の使用時間は0時間0分1秒です。", Form.Label2.Text)
        Assert.Equal("今までの累計起動時間は0時間0分1秒です。", Form.Label4.Text)
        Assert.Equal("今日の使用時間は累計0時間0分1秒です。", Form.Label5.Text)
    End Sub

    <Fact()> _
    Public Sub DoubleClickSwitchesSiteAndBack()
        Start()
        Dim mixiLogo As Image = Form.PictureBox1.Image
        ' Switching sites writes the log of the site being left, here mixi with one launch.
        Raise(Form, "OnDoubleClick", EventArgs.Empty)

        Assert.Equal("http://www.facebook.com/", Form.WebBrowser1.Url.ToString)
        Assert.Equal(Color.RoyalBlue, Form.BackColor)
        Assert.NotSame(mixiLogo, Form.PictureBox1.Image)
        Assert.Equal("今までの起動回数は1回です。", Form.Label3.Text)
        Assert.Equal("1", Log("mixiLog.txt")(0))

        ' A double-click on Label3 also switches sites, and entering mixi again counts as a second
        ' launch.
        Raise(Form.Label3, "OnDoubleClick", EventArgs.Empty)

        Assert.Equal("http://mixi.jp/", Form.WebBrowser1.Url.ToString)
        Assert.Equal(My.Settings.BCColormixi, Form.BackColor)
        Assert.Equal("今までの起動回数は2回です。", Form.Label3.Text)
        Assert.Equal("1", Log("FBLog.txt")(0))
    End Sub

    <Fact()> _
    Public Sub CloseButtonSavesTheSessionAndTheNextStartRestoresIt()
        Start()
        Form.Location = New Point(40, 50)
        ' PictureBox6 closes the window, and the mixi log is written as seven lines: the launch
        ' count, then today's hours, minutes and seconds, then the total hours, minutes and
        ' seconds, all still zero here.
        Raise(Form.PictureBox6, "OnClick", Mouse(MouseButtons.Left))

        Assert.True(Form.IsDisposed)
        Assert.Equal({"1", "0", "0", "0", "0", "0", "0"}, Log("mixiLog.txt"))
        Assert.Equal(New Point(40, 50), My.Settings.FormPoint)

        ' Reload followed by Start imitates the next launch, which reads the saved settings and
        ' log, so today's count becomes 2.
        My.Settings.Reload()
        Start()

        Assert.Equal("今日の起動回数は2回です。", Form.Label6.Text)
        Assert.Equal("今までの起動回数は2回です。", Form.Label3.Text)
    End Sub

    <Fact()> _
    Public Sub RightClickSetsTheColourOfTheSiteOnScreen()
        Start()
        ChooseColour(Form, Color.SeaGreen, DialogResult.OK)

        Assert.Equal(Color.SeaGreen, Form.BackColor)
        My.Settings.Reload()
        ' Reload proves that the colour was saved, not only shown; the facebook colour keeps its
        ' RoyalBlue default.
        Assert.Equal(Color.SeaGreen, My.Settings.BCColormixi)
        Assert.Equal(Color.RoyalBlue, My.Settings.BCColorfacebook)
    End Sub

    <Fact()> _
    Public Sub LogoClickGoesHome()
        Start()
        Form.WebBrowser1.Navigate("http://example.com/")
        Raise(Form.PictureBox1, "OnClick", Mouse(MouseButtons.Left))

        Assert.Equal("http://mixi.jp/", Form.WebBrowser1.Url.ToString)
    End Sub

    <Fact()> _
    Public Sub BackAndForwardButtonsMoveThroughHistory()
        Start()
        Form.WebBrowser1.Navigate("http://example.com/")
        ' PictureBox2 swaps its image on hover and swaps it again on leave.
        Dim image As Image = Form.PictureBox2.Image
        Raise(Form.PictureBox2, "OnMouseHover", EventArgs.Empty)
        Assert.NotSame(image, Form.PictureBox2.Image)
        image = Form.PictureBox2.Image
        Raise(Form.PictureBox2, "OnMouseLeave", EventArgs.Empty)
        Assert.NotSame(image, Form.PictureBox2.Image)

        ' Back returns to the start page and Forward reaches example.com again, which needs the
        ' history kept by the browser engine.
        Raise(Form.PictureBox2, "OnClick", Mouse(MouseButtons.Left))
        Assert.Equal("http://mixi.jp/", Form.WebBrowser1.Url.ToString)
        Raise(Form.PictureBox3, "OnClick", Mouse(MouseButtons.Left))
        Assert.Equal("http://example.com/", Form.WebBrowser1.Url.ToString)
    End Sub

    <Fact()> _
    Public Sub AddressBarShowsTheBareUrlAndGoesOnEnter()
        Start()
        ' A click strips the hint, turns the text black and selects the whole address; losing
        ' focus adds the hint back.
        Raise(Form.TextBox1, "OnClick", Mouse(MouseButtons.Left))

        Assert.Equal("http://mixi.jp/", Form.TextBox1.Text)
        Assert.Equal(Color.Black, Form.TextBox1.ForeColor)
        Assert.Equal(Form.TextBox1.Text.Length, Form.TextBox1.SelectionLength)

        Raise(Form.TextBox1, "OnLostFocus", EventArgs.Empty)
        Assert.Equal("http://mixi.jp/" & HINT, Form.TextBox1.Text)

        Form.TextBox1.Text = "http://example.com/"
        Raise(Form.TextBox1, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal("http://example.com/" & HINT, Form.TextBox1.Text)
    End Sub

    <Fact()> _
    Public Sub WindowButtonsMaximizeRestoreAndMinimize()
        Start()
        Raise(Form.PictureBox6, "OnMouseHover", EventArgs.Empty)
        Assert.Equal(Color.LightGreen, Form.PictureBox6.BackColor)
        Raise(Form.PictureBox6, "OnMouseLeave", EventArgs.Empty)
        Assert.Equal(Color.Transparent, Form.PictureBox6.BackColor)

        Raise(Form.PictureBox5, "OnClick", Mouse(MouseButtons.Left))
        Assert.Equal(FormWindowState.Maximized, Form.WindowState)
        Assert.True(Form.TopMost)
        ' The tooltip names the next action: 通常サイズ (normal size) while maximized and 最大化
        ' (maximize) otherwise.
        Assert.Equal("通常サイズ", Form.ToolTip1.GetToolTip(Form.PictureBox5))
        Raise(Form.PictureBox5, "OnClick", Mouse(MouseButtons.Left))
        Assert.Equal(FormWindowState.Normal, Form.WindowState)
        Assert.False(Form.TopMost)
        Assert.Equal("最大化", Form.ToolTip1.GetToolTip(Form.PictureBox5))

        Raise(Form.PictureBox4, "OnClick", Mouse(MouseButtons.Left))
        Assert.Equal(FormWindowState.Minimized, Form.WindowState)
    End Sub

    ''' <summary>
    ''' These libc calls redirect file descriptor 2 (standard error) to a file, so the test can read
    ''' what the window-drag calls print.
    ''' </summary>
    Private Declare Function open Lib "libc" (ByVal path As String, ByVal flags As Integer, ByVal mode As Integer) As Integer
    Private Declare Function dup Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function dup2 Lib "libc" (ByVal fd As Integer, ByVal fd2 As Integer) As Integer
    Private Declare Function close Lib "libc" (ByVal fd As Integer) As Integer

    <Fact()> _
    Public Sub LeftDragHandsTheWindowToTheSystem()
        Start()
        Dim path As String = IO.Path.GetTempFileName()
        Dim saved As Integer = dup(2)
        ' On Linux, 1 is O_WRONLY and 512 is O_TRUNC; GetTempFileName has already created the
        ' file, so no create flag or mode is needed.
        Dim fd As Integer = open(path, 1 Or 512, 0)
        dup2(fd, 2)
        Try
            ' The assertion expects exactly two lines, so a move with no button down must write
            ' nothing and only the left-button move may start a drag.
            Raise(Form, "OnMouseMove", Mouse(MouseButtons.None, 0))
            Raise(Form.Label4, "OnMouseMove", Mouse(MouseButtons.Left, 0))
        Finally
            ' Standard error is put back before asserting, so later output is not lost; both
            ' descriptors are then closed.
            dup2(saved, 2)
            close(fd)
            close(saved)
        End Try

        ' 0xA1 with wParam 2 is the Win32 non-client left-button-down on the caption, which asks
        ' the system to drag the window.
        Assert.Equal({"ReleaseCapture", "SendMessageA msg=0xA1 wParam=2"}, File.ReadAllLines(path))
        File.Delete(path)
    End Sub

    <Fact()> _
    Public Sub LinksOpenTheirPages()
        Start()
        Form.ToolStripStatusLabel2.PerformClick()
        Assert.Equal("http://taro-sato.example/", Form.WebBrowser1.Url.ToString)
        ' Each link label passes its first link, as a real click on its text would.
        Raise(Form.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Form.LinkLabel1.Links(0)))
        Assert.Equal("http://oasis-smile.blogspot.com/", Form.WebBrowser1.Url.ToString)
        Raise(Form.LinkLabel2, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Form.LinkLabel2.Links(0)))
        Assert.Equal("http://taro-sato.example/japancrisis.html", Form.WebBrowser1.Url.ToString)
    End Sub
End Class
