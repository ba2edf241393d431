''' <summary>The rules the jobs rest on, where a fault would hide.</summary>
Public Class RuleTests
    Inherits FormTest

    <Fact()> _
    Public Sub LogFileIsReadBackWithCountsAndTimes()
        Directory.CreateDirectory(SettingFolder)
        ' Using the seven-field layout of the log: 4 launches plus this one make 5; fields two to
        ' four give today's 0h10m20s, since the date stored for today is today; fields five to
        ' seven give the total of 26h3m4s.
        File.WriteAllLines(SettingFolder & "\mixiLog.txt", {"4", "0", "10", "20", "26", "3", "4"})
        My.Settings.TodayKaMixi = Today
        Start()

        Assert.Equal("今までの起動回数は5回です。", Form.Label3.Text)
        Assert.Equal("今までの累計起動時間は26時間3分4秒です。", Form.Label4.Text)
        Assert.Equal("今日の使用時間は累計0時間10分20秒です。", Form.Label5.Text)
        ' A tick right after the start adds less than a whole second, so the total stays at
        ' 26h3m4s.
        Raise(Form.Timer1, "OnTick", EventArgs.Empty)
        Assert.Equal("今までの累計起動時間は26時間3分4秒です。", Form.Label4.Text)
        Form.Close()
        ' Closing rewrites the log, and field five keeps the 26 hours read at launch.
        Assert.Equal("26", Log("mixiLog.txt")(4))
    End Sub

    <Fact()> _
    Public Sub TodaysFiguresRestartOnANewDayAndCarryOnToday()
        ' With yesterday's date stored, the stored 3 launches and 1 hour are ignored: today's
        ' count starts at 1 and today's time at zero.
        My.Settings.TodayKaMixi = Today.AddDays(-1)
        My.Settings.TodayKaisuuMixi = 3
        My.Settings.TodayShiyouJikanMixi = TimeSpan.FromHours(1)
        Start()
        Assert.Equal("今日の起動回数は1回です。", Form.Label6.Text)
        Assert.Equal("今日の使用時間は累計0時間0分0秒です。", Form.Label5.Text)
        Form.Close()

        ' The log is deleted so that only the settings decide today's figures; with today's date
        ' stored, 3 launches plus this one make 4, and the hour carries on.
        Directory.Delete(SettingFolder, True)
        My.Settings.TodayKaMixi = Today
        My.Settings.TodayKaisuuMixi = 3
        My.Settings.TodayShiyouJikanMixi = TimeSpan.FromHours(1)
        Start()
        Assert.Equal("今日の起動回数は4回です。", Form.Label6.Text)
        Assert.Equal("今日の使用時間は累計1時間0分0秒です。", Form.Label5.Text)
    End Sub

    <Fact()> _
    Public Sub EachSiteKeepsItsOwnColourAndCountersAcrossASwitch()
        Start()
        ' A right-click on PictureBox1 also opens the colour dialog, and it sets the colour of
        ' mixi, the site on screen.
        ChooseColour(Form.PictureBox1, Color.SeaGreen, DialogResult.OK)
        Raise(Form, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal(Color.RoyalBlue, Form.BackColor)

        ChooseColour(Form, Color.Maroon, DialogResult.OK)
        Assert.Equal(Color.Maroon, Form.BackColor)
        ' On facebook, PictureBox4 turns Pink on hover.
        Raise(Form.PictureBox4, "OnMouseHover", EventArgs.Empty)
        Assert.Equal(Color.Pink, Form.PictureBox4.BackColor)

        Raise(Form, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal(Color.SeaGreen, Form.BackColor)
        Raise(Form, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal(Color.Maroon, Form.BackColor)
        ' Each site has been entered twice by now, so the count for the site on screen is 2.
        Assert.Equal("今までの起動回数は2回です。", Form.Label3.Text)
        Assert.Equal(Color.SeaGreen, My.Settings.BCColormixi)
    End Sub

    <Fact()> _
    Public Sub CancelInTheColourDialogChangesNothing()
        Start()
        ChooseColour(Form.PictureBox1, Color.SeaGreen, DialogResult.Cancel)

        ' DarkOrange is the default mixi colour, which Clean restored; Reload shows that Cancel
        ' saved nothing.
        Assert.Equal(Color.DarkOrange, Form.BackColor)
        My.Settings.Reload()
        Assert.Equal(Color.DarkOrange, My.Settings.BCColormixi)
    End Sub

    <Fact()> _
    Public Sub AddressBarRules()
        Start()
        Raise(Form.TextBox1, "OnLostFocus", EventArgs.Empty)
        Assert.Equal("http://mixi.jp/" & HINT, Form.TextBox1.Text)

        Raise(Form.TextBox1, "OnClick", Mouse(MouseButtons.Left))
        Form.TextBox1.Text = "mixi 日記"
        Form.TextBox1.Select(3, 0)
        ' Only the click that strips the hint selects everything; a later click leaves the caret
        ' at 3 with nothing selected.
        Raise(Form.TextBox1, "OnClick", Mouse(MouseButtons.Left))
        Assert.Equal(0, Form.TextBox1.SelectionLength)
        Assert.Equal("mixi 日記", Form.TextBox1.Text)

        Raise(Form.TextBox1, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        ' Text that is not an address becomes a Google search with a UTF-8 query: the space is
        ' %20, 日 is %E6%97%A5 and 記 is %E8%A8%98.
        Assert.Equal("http://www.google.co.jp/search?ie=UTF-8&q=mixi%20%E6%97%A5%E8%A8%98", Form.WebBrowser1.Url.AbsoluteUri)

        Form.TextBox1.Text = "http://example.com/"
        Raise(Form.TextBox1, "OnLostFocus", EventArgs.Empty)
        ' Losing focus added the hint to the text, yet Button1 opens the bare address, so the hint
        ' is removed before navigating.
        Form.Button1.PerformClick()
        Assert.Equal("http://example.com/", Form.WebBrowser1.Url.ToString)
    End Sub
End Class
