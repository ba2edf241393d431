''' <summary>
''' Tracks how often and how long the user runs an embedded browser on either Facebook or mixi,
''' keeping a separate launch count, today's usage time and total usage time for each mode.
''' Form1_Load calls DataLoadFromFile and then DesignChange for the current mode, and Timer1 redraws
''' the live figures on each tick from the session start in KidouDate or KidouDate_Mixi.
''' Double-clicking saves the current mode with DataSaveToMySetting, flips FacebookOrMixi and loads
''' the other mode, and closing the form saves the current mode again. Figures persist in
''' My.Settings and in a per-mode text log under a Setting folder beside the executable, and the log
''' overrides the settings when it exists. The rest of the form lets the user drag the window by its
''' body, go back and forward, type an address or a Google search, and choose a background color for
''' each mode by right-clicking.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Selects which counters, log file, colors, images and home page each mode-dependent method
    ''' uses.
    ''' </summary>
    Enum FBoMix
        Facebook
        mixi
    End Enum
    ''' <summary>
    ''' Starts as mixi, so the first load after launch reads mixi's figures; only the double-click
    ''' handler changes it.
    ''' </summary>
    Dim FacebookOrMixi As FBoMix = FBoMix.mixi
    Public Const MIXI_URL As String = "http://mixi.jp/"
    Public Const FACEBOOK_URL As String = "http://www.facebook.com/"

    Const SETTING_FOLDER As String = "\Setting"
    Const FACEBOOK_LOGDATA As String = "\FBLog.txt"
    Const MIXI_LOGDATA As String = "\mixiLog.txt"


    Const VERSION_NUM As String = "Ver 0.50"
    Const LAST_RELEASE As String = "2011.06.17"

    Dim Konkai As Integer = 0
    Dim IfToday As Boolean = False
    Dim IfToday_Mixi As Boolean = False

    Dim TodayDay As Date
    Dim TodayDay_Mixi As Date
    ''' <summary>
    ''' Today's time from earlier sessions, taken from settings at load or zeroed on a new day; the
    ''' tick adds the running session to it only for display.
    ''' </summary>
    Dim TodayShiyouJikanIma As TimeSpan = TimeSpan.Zero
    Dim TodayShiyouJikanIma_Mixi As TimeSpan = TimeSpan.Zero
    ''' <summary>
    ''' Start of the running session for each mode, set in DataLoadFromFile; the tick and the save
    ''' both subtract it from Now.
    ''' </summary>
    Dim KidouDate As Date
    Dim KidouDate_Mixi As Date

    Dim Kaisuu As Integer '起動回数（内部カウンタ）
    Dim Kaisuu_Mixi As Integer '起動回数（内部カウンタ）
    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HTCAPTION after ReleaseCapture makes Windows treat the press
    ''' as a press on the title bar, which starts a window drag.
    ''' </summary>
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Const HTCAPTION As Integer = 2

    Private Declare Ansi Function SendMessage Lib "User32.dll" Alias "SendMessageA" ( _
       ByVal hWnd As IntPtr, _
       ByVal wMsg As Integer, _
       ByVal wParam As Integer, _
       ByVal lParam As Integer) As Long
    Private Declare Ansi Sub ReleaseCapture Lib "User32.dll" ()

#Region "右クリックで色設定"
    ''' <summary>
    ''' The chosen color is stored only under the current mode's setting and saved at once, so each
    ''' mode keeps its own background; other buttons do nothing.
    ''' </summary>
    Private Sub Form1_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.Click
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                With ColorDialog1
                    If (.ShowDialog <> Windows.Forms.DialogResult.Cancel) Then
                        Dim col As Color = .Color
                        BackColor = col
                        Select Case FacebookOrMixi
                            Case FBoMix.Facebook
                                My.Settings.BCColorfacebook = col
                            Case FBoMix.mixi
                                My.Settings.BCColormixi = col
                        End Select
                        My.Settings.Save()
                    End If
                End With
            Case Else
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' The outgoing mode is saved first, while FacebookOrMixi still names it, because
    ''' DataSaveToMySetting reads that mode's session start and counter; then the mode flips and
    ''' DataLoadFromFile starts a fresh session of the other mode, which counts as one launch of it.
    ''' </summary>
    Private Sub Form1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick, PictureBox1.DoubleClick, Label1.DoubleClick, Label3.DoubleClick, Label4.DoubleClick, Label5.DoubleClick, Label6.DoubleClick, Label2.DoubleClick
        'Facebookmixiの判定
        DataSaveToMySetting(FacebookOrMixi)
        Select Case FacebookOrMixi
            Case FBoMix.Facebook
                FacebookOrMixi = FBoMix.mixi
            Case FBoMix.mixi
                FacebookOrMixi = FBoMix.Facebook

        End Select

        DesignChange(FacebookOrMixi)
        DataLoadFromFile(FacebookOrMixi)
    End Sub

    ''' <summary>
    ''' Sets only the look and the home page and touches no counters; the background it sets comes
    ''' from the same setting that DataLoadFromFile uses.
    ''' </summary>
    Private Sub DesignChange(ByVal FBormixi As FBoMix)
        Select Case FBormixi
            Case FBoMix.mixi
                BackColor = My.Settings.BCColormixi
                WebBrowser1.Navigate(MIXI_URL)
                PictureBox1.Image = My.Resources.logo3
                Icon = My.Resources.facebookholic3
            Case FBoMix.Facebook
                BackColor = My.Settings.BCColorfacebook
                WebBrowser1.Navigate(FACEBOOK_URL)
                PictureBox1.Image = My.Resources.logo1
                Icon = My.Resources.facebookholic2
        End Select
    End Sub


    ''' <summary>
    ''' Ends the running session of the given mode: it adds the elapsed time to the total and to
    ''' today's time, writes the launch count back, saves the settings and rewrites that mode's log,
    ''' which the next DataLoadFromFile reads.
    ''' </summary>
    Private Sub DataSaveToMySetting(ByVal FBormixi As FBoMix)
        '----------------------------------------------------------

        '起動時間の保存（データのロード時に合算させる)
        '値渡しを行う前に判定を入れる！


        Select Case FBormixi
            Case FBoMix.Facebook
                '起動回数の保存（マイセッティングの起動回数に足す！）
                My.Settings.KidouKaisuu = Kaisuu

                Dim Tos As TimeSpan
                ' Example: a session started at 10:00:00 and saved at 10:45:30 yields 00:45:30,
                ' which is added to both accumulators.
                Tos = Now() - KidouDate
                My.Settings.SouKidouJikan = My.Settings.SouKidouJikan + Tos

                My.Settings.TodayShiyouJikan = My.Settings.TodayShiyouJikan + Tos


                ' Compares month and day only. If a session ran past midnight, the Else branch
                ' runs: today's count is zeroed and TodayKa keeps its older date, so the next load
                ' also resets today's time.
                If KidouDate.ToString("MM/dd") = Today.ToString("MM/dd") Then
                    My.Settings.TodayKa = Today
                Else
                    My.Settings.TodayKaisuu = 0
                End If

                ' The StreamWriter below needs the folder to exist.
                If System.IO.Directory.Exists(Application.StartupPath & SETTING_FOLDER) = False Then
                    System.IO.Directory.CreateDirectory(Application.StartupPath & SETTING_FOLDER)
                End If

                My.Settings.Save()

                ' One value per line: launch count; today's hours, minutes, seconds; total whole
                ' hours, minutes, seconds. Int(TotalHours) folds days into hours, so 1 day 2:03:04
                ' is written as 26, 3, 4 and rebuilt by New TimeSpan(26, 3, 4).
                Dim sw As New System.IO.StreamWriter(Application.StartupPath & SETTING_FOLDER & FACEBOOK_LOGDATA)
                sw.WriteLine(My.Settings.KidouKaisuu)
                sw.WriteLine(My.Settings.TodayShiyouJikan.Hours)
                sw.WriteLine(My.Settings.TodayShiyouJikan.Minutes)
                sw.WriteLine(My.Settings.TodayShiyouJikan.Seconds)
                sw.WriteLine(Int(My.Settings.SouKidouJikan.TotalHours))
                sw.WriteLine(My.Settings.SouKidouJikan.Minutes)
                sw.WriteLine(My.Settings.SouKidouJikan.Seconds)
                sw.Close()


            ' Repeats the Facebook steps with the mixi settings, session start and log file.
            Case FBoMix.mixi
                '起動回数の保存（マイセッティングの起動回数に足す！）
                My.Settings.KidouKaisuuMixi = Kaisuu_Mixi

                Dim Tos_Mixi As TimeSpan
                Tos_Mixi = Now() - KidouDate_Mixi
                My.Settings.SouKidouJikanMixi = My.Settings.SouKidouJikanMixi + Tos_Mixi

                My.Settings.TodayShiyouJikanMixi = My.Settings.TodayShiyouJikanMixi + Tos_Mixi


                If KidouDate_Mixi.ToString("MM/dd") = Today.ToString("MM/dd") Then
                    My.Settings.TodayKaMixi = Today
                Else
                    My.Settings.TodayKaisuuMixi = 0
                End If

                If System.IO.Directory.Exists(Application.StartupPath & SETTING_FOLDER) = False Then
                    System.IO.Directory.CreateDirectory(Application.StartupPath & SETTING_FOLDER)
                End If

                My.Settings.Save()

                Dim sw As New System.IO.StreamWriter(Application.StartupPath & SETTING_FOLDER & MIXI_LOGDATA)
                sw.WriteLine(My.Settings.KidouKaisuuMixi)
                sw.WriteLine(My.Settings.TodayShiyouJikanMixi.Hours)
                sw.WriteLine(My.Settings.TodayShiyouJikanMixi.Minutes)
                sw.WriteLine(My.Settings.TodayShiyouJikanMixi.Seconds)
                sw.WriteLine(Int(My.Settings.SouKidouJikanMixi.TotalHours))
                sw.WriteLine(My.Settings.SouKidouJikanMixi.Minutes)
                sw.WriteLine(My.Settings.SouKidouJikanMixi.Seconds)
                sw.Close()
        End Select


        'ウィンドウの位置とサイズ
        My.Settings.FormPoint = Location
        ' Position and size are shared by both modes. On a switch they are stored here and
        ' restored at the end of DataLoadFromFile, so the window stays where it is.
        My.Settings.FormSize = Size

    End Sub


    ''' <summary>
    ''' Only the current mode is saved here, because any mode the user switched away from was saved
    ''' during that switch.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        DataSaveToMySetting(FacebookOrMixi)
    End Sub

    Private Sub PictureBox1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseHover
        Cursor = Cursors.Hand

    End Sub

#Region "ボタン操作が無いフォームのドラッグによる移動"
    ''' <summary>
    ''' Covers the form, the logo and every label, so a left-button drag on any of them moves the
    ''' window.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, PictureBox1.MouseMove, Label1.MouseMove, Label2.MouseMove, Label3.MouseMove, Label4.MouseMove, Label5.MouseMove, Label6.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ReleaseCapture()
            'フォームの左ボタンダウンメッセージを送る
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
        End If
    End Sub
#End Region

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Starts a session for the given mode. It copies the log into My.Settings when the folder and
    ''' file exist, resets today's figures if the stored day is not today, increments the counts,
    ''' records the start time, fills the labels and saves. Called at startup and after each mode
    ''' switch.
    ''' </summary>
    Private Sub DataLoadFromFile(ByVal FBormixi As FBoMix)
        '起動時にマイセッティングフォルダの確認
        '内部データの自動補完（外部変換・ダブクリのイベントで自動処理。マイセッティングプロパティの取得）


        'TodayKaとTodayの真偽を比較
        '真なら、現在の今日使用時間をそのままマイセッティング今日使用時間に入れる。
        '偽なら、マイセッティング今日使用時間を０にする
        '今日起動回数に１足す。

        Select Case FBormixi
            Case FBoMix.Facebook

                '時間をセッティングファイルから取得(Konkai_Shiyou_Jikan)
                '内部で合算し
                'まず今日の日付を表示

                'マイセッティングフォルダの存在と、ログファイルの存在を調べ、ファイルの内容の存在する内容のみ再セッティング

                If System.IO.Directory.Exists(Application.StartupPath & SETTING_FOLDER) = False Then
                    ' A folder that has just been created cannot hold a log, so the stored
                    ' settings are used unchanged.
                    System.IO.Directory.CreateDirectory(Application.StartupPath & SETTING_FOLDER)
                Else
                    'フォルダは存在している。
                    'ログファイルの存在を確かめる。
                    If System.IO.File.Exists(Application.StartupPath & SETTING_FOLDER & FACEBOOK_LOGDATA) = True Then
                        'ファイルをセットアップする。(データが破損していても無視しない。)
                        Dim sr As New System.IO.StreamReader(Application.StartupPath & SETTING_FOLDER & FACEBOOK_LOGDATA)
                        '起動回数のセット(My.Settings.KidouKaisuu)
                        My.Settings.KidouKaisuu = sr.ReadLine
                        '今日の起動時間のセット(My.Settings.TodayShiyouJikan)
                        My.Settings.TodayShiyouJikan = TimeSpan.Parse(sr.ReadLine & ":" & sr.ReadLine & ":" & sr.ReadLine)
                        '累計起動時間のセット(My.Settings.SouKidouJikan)
                        My.Settings.SouKidouJikan = New TimeSpan(sr.ReadLine, sr.ReadLine, sr.ReadLine)

                        ' The reads above follow the layout that DataSaveToMySetting writes, and
                        ' the ReadLine arguments run left to right as hours, minutes and seconds.
                        ' A missing or non-numeric line makes the conversion or TimeSpan.Parse
                        ' throw, and nothing here catches it.
                        sr.Close()
                    Else
                        'ログファイルは存在しない
                        'セッティングそのままで良い。
                    End If
                End If

                ' TodayKa is assigned from Today, which has no time part, so Compare returns 0
                ' only when it was stamped on this same date.
                TodayDay = My.Settings.TodayKa
                If Date.Compare(TodayDay, Today) = 0 Then
                    'もし、日付が今日と同じなら、そのままの値を入れる。

                    IfToday = True
                    TodayShiyouJikanIma = My.Settings.TodayShiyouJikan

                Else
                    '日付が今日と同じでない
                    '今日起動回数の数を０にする。
                    '今日使用時間の数を０にする

                    My.Settings.TodayKaisuu = 0
                    ' On a new day both of today's figures restart from zero.
                    My.Settings.TodayShiyouJikan = TimeSpan.Zero
                    TodayShiyouJikanIma = TimeSpan.Zero
                End If

                ' Example: a second load on the same day turns 1 into 2; on a new day the count
                ' goes from 0 to 1.
                My.Settings.TodayKaisuu = My.Settings.TodayKaisuu + 1
                '今日使用時間と今日起動回数の前表示
                Label5.Text = "今日の使用時間は累計" & TodayShiyouJikanIma.Hours & "時間" & TodayShiyouJikanIma.Minutes & "分" & TodayShiyouJikanIma.Seconds & "秒です。"

                ' The stored count plus this launch, so a stored 4 is shown as 5, and
                ' DataSaveToMySetting later writes 5 back.
                Kaisuu = My.Settings.KidouKaisuu + 1

                ' Must be set before Timer1 ticks, because the tick measures elapsed time from it.
                KidouDate = Now
                Label1.Text = "今回の起動時刻は" & KidouDate.ToString("HH:mm:ss") & "です。"

                Label6.Text = "今日の起動回数は" & My.Settings.TodayKaisuu.ToString & "回です。"
                Label3.Text = "今までの起動回数は" & Kaisuu.ToString & "回です。"
                ' Whole TotalHours, so a total longer than a day reads as 26 hours, not 2.
                Label4.Text = "今までの累計起動時間は" & Int(My.Settings.SouKidouJikan.TotalHours) & "時間" & My.Settings.SouKidouJikan.Minutes & "分" & My.Settings.SouKidouJikan.Seconds & "秒です。"

                BackColor = My.Settings.BCColorfacebook


            ' Mirrors the Facebook branch with the mixi settings, fields and log, so a change to
            ' one branch usually needs the same change in the other.
            Case FBoMix.mixi
                '時間をセッティングファイルから取得(Konkai_Shiyou_Jikan)
                '内部で合算し
                'まず今日の日付を表示

                'マイセッティングフォルダの存在と、ログファイルの存在を調べ、ファイルの内容の存在する内容のみ再セッティング

                If System.IO.Directory.Exists(Application.StartupPath & SETTING_FOLDER) = False Then
                    System.IO.Directory.CreateDirectory(Application.StartupPath & SETTING_FOLDER)
                Else
                    'フォルダは存在している。
                    'ログファイルの存在を確かめる。
                    If System.IO.File.Exists(Application.StartupPath & SETTING_FOLDER & MIXI_LOGDATA) = True Then
                        'ファイルをセットアップする。(データが破損していても無視しない。)
                        Dim sr As New System.IO.StreamReader(Application.StartupPath & SETTING_FOLDER & MIXI_LOGDATA)
                        '起動回数のセット(My.Settings.KidouKaisuuMixi)
                        My.Settings.KidouKaisuuMixi = sr.ReadLine
                        '今日の起動時間のセット(My.Settings.TodayShiyouJikanMixi)
                        My.Settings.TodayShiyouJikanMixi = TimeSpan.Parse(sr.ReadLine & ":" & sr.ReadLine & ":" & sr.ReadLine)
                        '累計起動時間のセット(My.Settings.SouKidouJikanMixi)
                        My.Settings.SouKidouJikanMixi = New TimeSpan(sr.ReadLine, sr.ReadLine, sr.ReadLine)


                        sr.Close()
                    Else
                        'ログファイルは存在しない
                        'セッティングそのままで良い。
                    End If
                End If

                TodayDay_Mixi = My.Settings.TodayKaMixi
                If Date.Compare(TodayDay_Mixi, Today) = 0 Then
                    'もし、日付が今日と同じなら、そのままの値を入れる。

                    IfToday_Mixi = True
                    TodayShiyouJikanIma_Mixi = My.Settings.TodayShiyouJikanMixi

                Else
                    '日付が今日と同じでない
                    '今日起動回数の数を０にする。
                    '今日使用時間の数を０にする

                    My.Settings.TodayKaisuuMixi = 0
                    My.Settings.TodayShiyouJikanMixi = TimeSpan.Zero
                    TodayShiyouJikanIma_Mixi = TimeSpan.Zero
                End If

                My.Settings.TodayKaisuuMixi = My.Settings.TodayKaisuuMixi + 1
                '今日使用時間と今日起動回数の前表示
                Label5.Text = "今日の使用時間は累計" & TodayShiyouJikanIma_Mixi.Hours & "時間" & TodayShiyouJikanIma_Mixi.Minutes & "分" & TodayShiyouJikanIma_Mixi.Seconds & "秒です。"

                Kaisuu_Mixi = My.Settings.KidouKaisuuMixi + 1

                KidouDate_Mixi = Now
                Label1.Text = "今回の起動時刻は" & KidouDate_Mixi.ToString("HH:mm:ss") & "です。"

                Label6.Text = "今日の起動回数は" & My.Settings.TodayKaisuuMixi.ToString & "回です。"
                Label3.Text = "今までの起動回数は" & Kaisuu_Mixi.ToString & "回です。"
                Label4.Text = "今までの累計起動時間は" & Int(My.Settings.SouKidouJikanMixi.TotalHours) & "時間" & My.Settings.SouKidouJikanMixi.Minutes & "分" & My.Settings.SouKidouJikanMixi.Seconds & "秒です。"

                BackColor = My.Settings.BCColormixi


        End Select

        'セットアップされたセッティングをセーブ
        My.Settings.Save()

        'ウィンドウの位置とサイズ
        Location = My.Settings.FormPoint
        ' On a switch, DataSaveToMySetting has just stored these values, so the window does not
        ' move.
        Size = My.Settings.FormSize


    End Sub

    ''' <summary>
    ''' DataLoadFromFile runs before Timer1.Start so that the session start exists before the first
    ''' tick reads it.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VersionLabel.Text = VERSION_NUM & " - " & LAST_RELEASE
        DataLoadFromFile(FacebookOrMixi)
        DesignChange(FacebookOrMixi)
        Timer1.Start()
    End Sub


    ''' <summary>
    ''' For display only: adds the running session to today's base and to the stored total without
    ''' writing any setting. Example: a base of 1:00:00 and a session of 0:10:00 show 1 hour 10
    ''' minutes for today.
    ''' </summary>
    Private Sub TickEvFBorMX(ByVal FBorMIXI As FBoMix)

        '時間の追加（１秒間の時間）
        Dim KK As TimeSpan
        Dim TodayAdd As TimeSpan
        '時間の追加(２つ目の処理: フォームを閉じる際に保存されるべきデータを取得)


        Dim Sokei_Kidou_Jikan As TimeSpan

        Select Case FBorMIXI
            Case FBoMix.Facebook

                KK = Now() - KidouDate
                TodayAdd = TodayShiyouJikanIma + KK
                Sokei_Kidou_Jikan = My.Settings.SouKidouJikan + KK

            Case FBoMix.mixi
                KK = Now() - KidouDate_Mixi
                TodayAdd = TodayShiyouJikanIma_Mixi + KK
                Sokei_Kidou_Jikan = My.Settings.SouKidouJikanMixi + KK
        End Select

        '今回の使用時間
        Label2.Text = "今回の使用時間は" & KK.Hours & "時間" & KK.Minutes & "分" & KK.Seconds & "秒です。"
        ' Label2 above uses only the Hours component, which wraps after a day, while Label4 uses
        ' whole TotalHours as the load path does.
        Label4.Text = "今までの累計起動時間は" & Int(Sokei_Kidou_Jikan.TotalHours) & "時間" & Sokei_Kidou_Jikan.Minutes & "分" & Sokei_Kidou_Jikan.Seconds & "秒です。"
        Label5.Text = "今日の使用時間は累計" & TodayAdd.Hours & "時間" & TodayAdd.Minutes & "分" & TodayAdd.Seconds & "秒です。"

    End Sub

    ''' <summary>
    ''' Always redraws for the current mode, so after a switch the labels follow the new session
    ''' immediately.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        TickEvFBorMX(FacebookOrMixi)
    End Sub


    ''' <summary>
    ''' A right-click repeats the form's color picker; a left-click returns the browser to the
    ''' current mode's home page.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.Click
        '右クリックで色設定 
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                With ColorDialog1
                    If (.ShowDialog <> Windows.Forms.DialogResult.Cancel) Then
                        Dim col As Color = .Color
                        BackColor = col
                        Select Case FacebookOrMixi
                            Case FBoMix.Facebook
                                My.Settings.BCColorfacebook = col
                            Case FBoMix.mixi
                                My.Settings.BCColormixi = col
                        End Select
                        My.Settings.Save()
                    End If
                End With
            Case Windows.Forms.MouseButtons.Left

                'ロゴクリックでホームへ（facebook・mixi条件）
                '正面トップへ行く
                Select Case FacebookOrMixi
                    Case FBoMix.Facebook
                        WebBrowser1.Navigate(FACEBOOK_URL)
                    Case FBoMix.mixi
                        WebBrowser1.Navigate(MIXI_URL)
                End Select


        End Select

    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        Cursor = Cursors.Default

    End Sub

    Private Sub ToolStripStatusLabel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel2.Click
        WebBrowser1.Navigate("http://taro-sato.example/")
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        '後退
        WebBrowser1.GoBack()

    End Sub
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

        WebBrowser1.GoForward()

    End Sub

    ''' <summary>
    ''' Appends the search hint. TextBox1_LostFocus and Button1_Click_1 match this exact suffix
    ''' text.
    ''' </summary>
    Private Sub WebBrowser1_Navigated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles WebBrowser1.Navigated

        TextBox1.Text = WebBrowser1.Url.ToString() & "（文字入力でGoogle検索もできます。）"

    End Sub


    ''' <summary>
    ''' Swaps between the normal and highlighted back-button images. Sender is typed as PictureBox,
    ''' which holds because only PictureBox2 raises these events.
    ''' </summary>
    Private Sub PictureBox2_MouseHover(ByVal Sender As System.Windows.Forms.PictureBox, ByVal e As System.EventArgs) Handles PictureBox2.MouseHover
        Sender.Image = My.Resources.modoru2
        Sender.Refresh()
    End Sub
    Private Sub PictureBox2_MouseLeave(ByVal Sender As System.Windows.Forms.PictureBox, ByVal e As System.EventArgs) Handles PictureBox2.MouseLeave
        Sender.Image = My.Resources.modoru
        Sender.Refresh()
    End Sub
    Private Sub PictureBox3_MouseHover(ByVal Sender As System.Windows.Forms.PictureBox, ByVal e As System.EventArgs) Handles PictureBox3.MouseHover
        Sender.Image = My.Resources.susumu2
        Sender.Refresh()
    End Sub
    Private Sub PictureBox3_MouseLeave(ByVal Sender As System.Windows.Forms.PictureBox, ByVal e As System.EventArgs) Handles PictureBox3.MouseLeave
        Sender.Image = My.Resources.susumu
        Sender.Refresh()
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Toggles only between Maximized and Normal, so a press in any other state does nothing.
    ''' Maximizing also keeps the form on top, and the image and tooltip change to offer the
    ''' opposite action. Because sender is Object, sender.Image is resolved at run time.
    ''' </summary>
    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Select Case Me.WindowState
            Case FormWindowState.Maximized
                Me.WindowState = FormWindowState.Normal
                Me.TopMost = False
                sender.Image = My.Resources.maximam
                ToolTip1.SetToolTip(sender, "最大化")
            Case FormWindowState.Normal
                Me.WindowState = FormWindowState.Maximized
                Me.TopMost = True
                sender.Image = My.Resources.normal
                ToolTip1.SetToolTip(sender, "通常サイズ")
        End Select
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Shared by the minimize, maximize and close buttons; the highlight is pink in Facebook mode
    ''' and light green in mixi mode.
    ''' </summary>
    Private Sub PictureBox4_MouseHover(ByVal Sender As System.Windows.Forms.PictureBox, ByVal e As System.EventArgs) Handles PictureBox6.MouseHover, PictureBox4.MouseHover, PictureBox5.MouseHover
        Select Case FacebookOrMixi
            Case FBoMix.Facebook
                Sender.BackColor = Color.Pink
            Case FBoMix.mixi
                Sender.BackColor = Color.LightGreen
        End Select
        Sender.Refresh()
    End Sub

    ''' <summary>
    ''' Transparent lets the form's mode color show through again.
    ''' </summary>
    Private Sub PictureBox4_MouseLeave(ByVal Sender As System.Windows.Forms.PictureBox, ByVal e As System.EventArgs) Handles PictureBox6.MouseLeave, PictureBox4.MouseLeave, PictureBox5.MouseLeave
        Sender.BackColor = Color.Transparent
        Sender.Refresh()
    End Sub

    ''' <summary>
    ''' The first click after focus replaces the hinted text with the bare URL and selects it so
    ''' typing overwrites it. TextboxForcus keeps later clicks during the same focus from discarding
    ''' the user's edits until LostFocus clears it.
    ''' </summary>
    Private Sub TextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Click
        If TextboxForcus = False Then
            TextBox1.Text = WebBrowser1.Url.ToString
            TextBox1.ForeColor = Color.Black
            TextBox1.SelectAll()
        End If
        TextboxForcus = True
    End Sub

    Private TextboxForcus As Boolean = False
    Private Sub TextBox1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus

    End Sub

    ''' <summary>
    ''' EndsWith keeps the suffix from being appended a second time when Navigated has already added
    ''' it.
    ''' </summary>
    Private Sub TextBox1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        TextboxForcus = False
        TextBox1.ForeColor = Color.DarkGray
        If TextBox1.Text.EndsWith("（文字入力でGoogle検索もできます。）") = False Then
            TextBox1.Text = TextBox1.Text & "（文字入力でGoogle検索もできます。）"
        End If
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                'URLなら
                If TextBox1.Text.StartsWith("http://") = True Then
                    WebBrowser1.Navigate(TextBox1.Text)
                    'GoogleCharaSearch
                Else
                    Dim CharGet As String = System.Uri.EscapeDataString(TextBox1.Text)
                    WebBrowser1.Navigate("http://www.google.co.jp/search?ie=UTF-8&q=" & CharGet)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Removes the hint suffix first, so pressing the button without editing the box reloads the
    ''' address that is shown.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        WebBrowser1.Navigate(TextBox1.Text.Replace("（文字入力でGoogle検索もできます。）", ""))
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Form1_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles MyBase.PreviewKeyDown

    End Sub

    ''' <summary>
    ''' Opens the page inside the embedded browser, as ToolStripStatusLabel2 and LinkLabel2 do.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        WebBrowser1.Navigate("http://oasis-smile.blogspot.com/")
        '一般財団法人オアシス　東日本大震災支援活動
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        WebBrowser1.Navigate("http://taro-sato.example/japancrisis.html")
    End Sub
End Class
