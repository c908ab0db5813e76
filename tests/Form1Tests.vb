' Form1 をプログラムと同じように作って表示し、利用者と同じように操作するテスト。
' 開いたメッセージやダイアログには Forms のタイマー (Answer) が OK で答える。
Public Class Form1Tests
  Implements IDisposable

  Const LatestVer As String = "Tim_1010p     Ver1.1"
  Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
  Shared ReadOnly IniPath As String = Path.Combine(Application.StartupPath, "Tim_1010p.ini")
  Shared ReadOnly OldIniPath As String = Path.Combine(Application.StartupPath, "Tim_1010p_XXxx.ini")
  Shared ReadOnly RightClick As New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)

  ''' <summary>
  ''' Because this is a Forms timer, its Tick runs on the UI thread inside the message loop of any
  ''' modal dialog or message box, so it can answer them while the test is blocked waiting for them;
  ''' it polls every 200 ms.
  ''' </summary>
  ReadOnly Answer As New Timer With {.Interval = 200}
  ReadOnly Messages As New List(Of String)
  ''' <summary>
  ''' ORed on every message box, so once a message is seen while Timer2 is running the flag stays
  ''' true for the rest of the test.
  ''' </summary>
  Dim CountdownOnDuringMessage As Boolean
  Dim Choose As Action(Of Form) 'ダイアログで OK の前に選ぶこと
  Dim Form As Form1

  ''' <summary>
  ''' Both ini files are removed before anything runs, so each test starts without settings and
  ''' without an older copy. The answering timer starts before any form exists, so the message shown
  ''' during the first Load is already covered.
  ''' </summary>
  Sub New()
    File.Delete(IniPath)
    File.Delete(OldIniPath)
    AddHandler Answer.Tick, AddressOf AnswerDialogs
    Answer.Start()
  End Sub

  Sub Dispose() Implements IDisposable.Dispose
    Answer.Dispose()
    ' The timer is disposed first so nothing answers dialogs while the form is torn down.
    Form?.Dispose() 'Close は FormClosing の End でテストホストごと終わらせる
    File.Delete(IniPath)
    File.Delete(OldIniPath)
  End Sub

  Sub AnswerDialogs(sender As Object, e As EventArgs)
    ' The open forms are copied with ToList because answering a dialog closes it and changes
    ' Application.OpenForms. Only modal forms are touched, so Form1 itself is never answered.
    For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
      If dialog.GetType().Name = "MessageBoxForm" Then
        ' The shown text is read from the private field msgbox_text and recorded in order, so
        ' tests can check both the count and the last message.
        Messages.Add(CStr(Member(dialog, "msgbox_text")))
        CountdownOnDuringMessage = CountdownOnDuringMessage Or (Form IsNot Nothing AndAlso Member(Form, "Timer2").Enabled)
        dialog.DialogResult = DialogResult.OK
      Else
        Choose?.Invoke(dialog)
        ' Choose runs first to change the dialog's selections. The OK button is then searched
        ' through every nested control; First throws if the dialog has none.
        All(dialog).OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
      End If
    Next
  End Sub

  ''' <summary>
  ''' Looks the name up as a field first, then as a property, then as a method, public or not. A
  ''' field wins over a property of the same name, and args are passed only when a method is
  ''' invoked.
  ''' </summary>
  Shared Function Member(o As Object, name As String, ParamArray args() As Object) As Object
    Dim field = o.GetType().GetField(name, Flags)
    If field IsNot Nothing Then Return field.GetValue(o)
    Dim prop = o.GetType().GetProperty(name, Flags)
    If prop IsNot Nothing Then Return prop.GetValue(o)
    Return o.GetType().GetMethod(name, Flags).Invoke(o, args)
  End Function

  Shared Function All(c As Control) As IEnumerable(Of Control)
    ' Depth first, each control is followed by all of its descendants, so a Button inside a Panel
    ' comes out as Panel, Button.
    Return c.Controls.Cast(Of Control)().SelectMany(Function(k) {k}.Concat(All(k)))
  End Function

  Shared Sub Pump(seconds As Double, Optional done As Func(Of Boolean) = Nothing)
    Dim stopAt = Date.Now.AddSeconds(seconds)
    ' done is checked before each pass, and with no done the loop waits the full time. The 20 ms
    ' sleep between DoEvents passes lets timers tick without spinning.
    Do While Date.Now < stopAt AndAlso Not (done IsNot Nothing AndAlso done())
      Application.DoEvents()
      Threading.Thread.Sleep(20)
    Loop
  End Sub

  'プログラムと同じく Form1 を作って表示する。ini を渡すと先に Tim_1010p.ini として置く
  Sub Start(ParamArray ini() As String)
    ' The file is written before Form1 is created, so it is already in place whenever the form
    ' looks for it.
    If ini.Length > 0 Then File.WriteAllLines(IniPath, ini)
    Form = New Form1()
    Form.Show()
    ' Half a second of message pumping lets Load finish and any startup message box be answered.
    Pump(0.5)
  End Sub

  Function Ctl(name As String) As Control
    ' Find searches nested containers as well; indexing (0) throws if no control has that name.
    Return Form.Controls.Find(name, True)(0)
  End Function

  Function FontText(label As String) As String
    Dim f = Ctl(label).Font
    ' For example "DejaVu Serif 20 Bold, Italic, Underline FFFF0000": the size prints without
    ' decimals, the style flags are joined with commas, and the colour is ARGB hex with an FF
    ' alpha.
    Return $"{f.Name} {f.Size} {f.Style} {Ctl(label).ForeColor.ToArgb():X}"
  End Function

  <Fact>
  Sub Start_WithoutIniSaysSoAndWritesOneThatTheNextStartKeeps()
    Start()
    Assert.Equal({" Tim_1010p.ini の設定ファイルが確認できません。 " & vbCrLf & "　Tim_1010p.ini ファイルを新規で作成します。　"}, Messages)
    Assert.False(CountdownOnDuringMessage)
    Assert.Equal(LatestVer, Form.Text)
    Assert.Contains("Version=" & LatestVer, File.ReadAllLines(IniPath))
    Form.Dispose()

    Start()
    ' Still one message, so the second start found the file written by the first and did not treat
    ' it as another version.
    Assert.Equal(1, Messages.Count)
    Assert.False(File.Exists(OldIniPath))
    Assert.Equal(New Point(10, 10), Form.Location)
  End Sub

  <Fact>
  Sub Clock_ShowsDateWithJapaneseWeekdayAndTimeEverySecond()
    Start()
    Dim shown = Ctl("Label2").Text
    ' Waiting for Label2 to change means the check runs just after a tick, so Label1's date and
    ' Label2's time are compared right after they were refreshed.
    Pump(1.5, Function() Ctl("Label2").Text <> shown)
    Dim now = Date.Now
    Dim weekdays = {"日曜日", "月曜日", "火曜日", "水曜日", "木曜日", "金曜日", "土曜日"}
    Assert.Equal(now.ToString("yyyy'/'MM'/'dd") & "  " & weekdays(now.DayOfWeek), Ctl("Label1").Text)
    Assert.Matches("^\d\d:\d\d:\d\d$", Ctl("Label2").Text)
    Assert.InRange((now - Date.Parse(Ctl("Label2").Text)).TotalSeconds, 0, 1.5)
  End Sub

  <Theory>
  <InlineData("Label1", "Tim1_")>
  <InlineData("Label2", "Tim2_")>
  Sub FontDialog_RightClickedLabelTakesFontStyleAndColourAndKeepsThem(label As String, fields As String)
    Start()
    Choose = Sub(dialog)
               For Each list In All(dialog).OfType(Of ListBox)()
                 ' Each list gets whichever of these exact items it contains, so the font, style
                 ' and size lists each take their own choice.
                 For Each item In {"DejaVu Serif", "Bold Italic", "20"}
                   If list.FindStringExact(item) >= 0 Then list.SelectedIndex = list.FindStringExact(item)
                 Next
               Next
               All(dialog).OfType(Of CheckBox)().First(Function(c) c.Text = "Underlined").Checked = True
               Dim colours = All(dialog).OfType(Of ComboBox)().First(Function(c) c.FindStringExact("Red") >= 0)
               colours.SelectedIndex = colours.FindStringExact("Red")
             End Sub
    ' OnMouseDown is called through reflection with a right click, just as if the user had pressed
    ' the mouse. The dialog it opens is answered by AnswerDialogs using Choose.
    Member(Ctl(label), "OnMouseDown", RightClick)

    Assert.Equal("DejaVu Serif 20 Bold, Italic, Underline FFFF0000", FontText(label))
    ' The six text boxes for the label hold the font name, the size, the colour as R,G,B, and
    ' three True flags.
    Assert.Equal("DejaVu Serif|20|255,0,0|True|True|True",
                 String.Join("|", Enumerable.Range(1, 6).Select(Function(n) Ctl(fields & "TextBox" & n).Text)))
  End Sub

  <Fact>
  Sub ColourDialog_RightClickedWindowTakesColourAndKeepsIt()
    Start()
    ' Picks the colour cell whose internal colour is 0,128,192 and clicks it, as the user would.
    Choose = Sub(dialog) Member(All(dialog).First(Function(c) c.GetType().Name = "SmallColorControl" AndAlso
                                  Member(c, "internalcolor").ToArgb() = Color.FromArgb(0, 128, 192).ToArgb()), "OnClick", EventArgs.Empty)
    Member(Form, "OnMouseDown", RightClick)

    Assert.Equal(Color.FromArgb(0, 128, 192).ToArgb(), Form.BackColor.ToArgb())
    Assert.Equal("0,128,192", Ctl("TextBox1").Text)
  End Sub

  <Fact>
  Sub StopWatchButton_SwitchesHeightToShowAndHideTheCountdown()
    Start()
    Dim button = DirectCast(Ctl("Button1"), Button)
    button.PerformClick()
    ' The first click grows the window to 287 so GroupBox3 fits inside the client area. The second
    ' click shrinks it back to 153, which cuts GroupBox3 off.
    Assert.Equal(287, Form.Height)
    Assert.True(Ctl("GroupBox3").Bottom <= Form.ClientSize.Height)
    button.PerformClick()
    Assert.Equal(153, Form.Height)
    Assert.False(Ctl("GroupBox3").Bottom <= Form.ClientSize.Height)
  End Sub

  <Fact>
  Sub Countdown_CountsDownFromThreeMinutesAndSaysWhenTimeIsUp()
    Start()
    Dim startButton = DirectCast(Ctl("StartButton2"), Button)
    Dim display = Ctl("TimeLabel2")
    Assert.Equal("03:00", display.Text)
    startButton.PerformClick()
    Assert.False(startButton.Enabled)
    Pump(1.5, Function() display.Text <> "03:00")
    Assert.Equal("02:59", display.Text)

    ' With one second left, the next tick reaches 00:00.
    Form.GetType().GetField("remainingSeconds", Flags).SetValue(Form, 1) '残りの 2 分 59 秒を飛ばす
    Pump(1.5, Function() display.Text <> "02:59")
    Assert.Equal("00:00", display.Text)
    ' The button being enabled again means the time-up message was shown and answered, and the
    ' countdown was reset.
    Pump(2, Function() startButton.Enabled)
    Assert.Equal("時間になりました！", Messages.Last())
    Assert.Equal("03:00", display.Text)
  End Sub

  <Fact>
  Sub Closing_SavesSettingsThatTheNextStartRestores()
    Start()
    Form.Location = New Point(40, 50)
    ' Tim1's fourth box turns on Bold and Tim2's fifth turns on Italic; the colour 1,2,3 comes
    ' back as FF010203.
    For Each setting In {"Tim1_TextBox1=DejaVu Serif", "Tim1_TextBox2=20", "Tim1_TextBox3=1,2,3", "Tim1_TextBox4=True",
                         "Tim2_TextBox1=DejaVu Sans Mono", "Tim2_TextBox2=30", "Tim2_TextBox3=4,5,6", "Tim2_TextBox5=True",
                         "TextBox1=7,8,9"}
      Ctl(setting.Split("="c)(0)).Text = setting.Split("="c)(1)
    Next
    Member(Form, "SAVE_ini_Form1") 'FormClosing が End の前にすること
    ' Dispose is used instead of Close so that FormClosing does not end the test host.
    Form.Dispose()

    Start()
    Assert.Equal(New Point(40, 50), Form.Location)
    Assert.Equal("DejaVu Serif 20 Bold FF010203", FontText("Label1"))
    Assert.Equal("DejaVu Sans Mono 30 Italic FF040506", FontText("Label2"))
    Assert.Equal(Color.FromArgb(7, 8, 9).ToArgb(), Form.BackColor.ToArgb())
  End Sub

  <Fact>
  Sub Load_BadColourTextKeepsDesignerLookAndOnlyTrueTurnsStyleOn()
    ' "255 0 0" has no commas, so Label1 keeps its designer font and colour. Lowercase "true" in
    ' Tim2_T5 does not count, so Label2 ends up Bold only.
    Start("Version=" & LatestVer,
          "Tim1_T1=DejaVu Serif", "Tim1_T2=20", "Tim1_T3=255 0 0", "Tim1_T4=True",
          "Tim2_T1=DejaVu Serif", "Tim2_T2=20", "Tim2_T3=1,2,3", "Tim2_T4=True", "Tim2_T5=true", "Tim2_T6=False")
    ' A fresh Form1 supplies the designer's values to compare against, and Using disposes it.
    Using designer As New Form1()
      Assert.Equal(designer.Controls("Label1").Font, Ctl("Label1").Font)
      Assert.Equal(designer.Controls("Label1").ForeColor, Ctl("Label1").ForeColor)
    End Using
    Assert.Equal("DejaVu Serif 20 Bold FF010203", FontText("Label2"))
  End Sub

  <Fact>
  Sub Load_ReadsKeysUntilALineWithoutEqualsAndOpensNegativePositionsAt20()
    ' Reading stops at "no equals here", so "Tim1_T7=Late" is never applied and TextBox7 keeps
    ' "Regular". Only the first '=' splits a line, which leaves "a=b=c" whole. Both negative
    ' positions lead to a window at 20,20.
    Start("[Version]", "Version=" & LatestVer, "Form1_Left=-5", "Form1_Top=-32000", "Tim1_T10=a=b=c",
          "no equals here", "Tim1_T7=Late")
    Assert.Empty(Messages)
    Assert.Equal(New Point(20, 20), Form.Location)
    Assert.Equal("a=b=c", Ctl("Tim1_TextBox10").Text)
    Assert.Equal("Regular", Ctl("Tim1_TextBox7").Text)
  End Sub

  <Theory>
  <InlineData("Version=Tim_1010p     Ver1.0")>
  <InlineData("[Version]")>
  Sub Load_FileOfAnotherVersionIsKeptAsXXxxAndANewOneWritten(versionLine As String)
    ' The earlier copy must be overwritten: afterwards the old-version file holds exactly the two
    ' lines given here.
    File.WriteAllText(OldIniPath, "an earlier copy")
    Start(versionLine, "Form1_Left=33")
    Assert.Contains("Tim_1010p_XXxx.ini", Assert.Single(Messages))
    Assert.Equal({versionLine, "Form1_Left=33"}, File.ReadAllLines(OldIniPath))
    Assert.Contains("Version=" & LatestVer, File.ReadAllLines(IniPath))
    Assert.Contains("Form1_Left=33", File.ReadAllLines(IniPath))
  End Sub
End Class
