<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts Form1 as the program shows it, raises the events a user's action raises, and leaves no
''' settings or Setting files behind.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    ''' <summary>
    ''' The address bar shows this hint after the address whenever it does not have focus, so tests
    ''' compare its text against an address followed by HINT.
    ''' </summary>
    Public Const HINT As String = "（文字入力でGoogle検索もできます。）"
    Protected ReadOnly SettingFolder As String = Application.StartupPath & "\Setting"
    Protected Form As Form1

    ''' <summary>
    ''' xUnit creates a new instance for each test, and Dispose cleans up again, so every test
    ''' starts and ends with no Setting folder and no saved user settings.
    ''' </summary>
    Protected Sub New()
        Clean()
    End Sub

    Protected Sub Start()
        Form = New Form1
        Form.Show()
        ' Show runs Load synchronously, but Shown and other messages are only queued, so DoEvents
        ' lets them run before any assertion.
        Application.DoEvents()
    End Sub

    ''' <summary>Calls the control's protected On... method, as the window system does.</summary>
    Protected Shared Sub Raise(ByVal target As Object, ByVal onMethod As String, ByVal e As EventArgs)
        ' A name that matches no method gives Nothing here and the call throws, so a test with a
        ' misspelt handler fails loudly.
        target.GetType().GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, New Object() {e})
    End Sub

    Protected Shared Function Mouse(ByVal button As MouseButtons, Optional ByVal clicks As Integer = 1) As MouseEventArgs
        ' The pointer is always placed at (5, 5) with no wheel delta; tests pass zero clicks for
        ' plain moves.
        Return New MouseEventArgs(button, clicks, 5, 5, 0)
    End Function

    ''' <summary>
    ''' Right-clicks the target and answers the modal colour dialog with the colour and the result.
    ''' </summary>
    Protected Sub ChooseColour(ByVal target As Control, ByVal colour As Color, ByVal result As DialogResult)
        ' ShowDialog blocks inside the Raise below until the dialog closes, so this Windows Forms
        ' timer ticks on the UI thread during the modal loop and closes the first modal window
        ' other than Form with the chosen result.
        Dim answer As New Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    For Each open As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If open IsNot Form AndAlso open.Modal Then
                                            answer.Stop()
                                            open.DialogResult = result
                                        End If
                                    Next
                                End Sub
        answer.Start()
        ' The dialog opens with this colour, so answering OK returns it unchanged.
        Form.ColorDialog1.Color = colour
        Raise(target, "OnClick", Mouse(MouseButtons.Right))
    End Sub

    Protected Function Log(ByVal name As String) As String()
        Return File.ReadAllLines(SettingFolder & "\" & name)
    End Function

    Private Sub Clean()
        If Directory.Exists(SettingFolder) Then Directory.Delete(SettingFolder, True)
        Dim data As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        If Directory.Exists(data) Then
            For Each config As String In Directory.GetFiles(data, "user.config", SearchOption.AllDirectories)
                If config.Contains("mixiHolic.Tests") Then File.Delete(config)
            Next
        End If
        ' Reload drops the values held in memory, so My.Settings reads defaults again once its
        ' file is gone.
        My.Settings.Reload()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing the form runs its own shutdown, which can write logs and settings, so Clean must
        ' come after it.
        If Form IsNot Nothing AndAlso Not Form.IsDisposed Then Form.Close()
        Clean()
    End Sub
End Class
