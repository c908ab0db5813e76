' Shows a small clock window whose two labels Timer1 rewrites every second with the date and
' weekday and with the time, and keeps its look in hidden text boxes that are read from and
' written to Tim_1010p.ini beside the executable. Form1_Load captures the designer title, loads
' the ini into the text boxes, then parses those boxes into the label fonts, label colours and
' form colour before starting Timer1. Right-clicking a label opens a FontDialog that writes its
' choice back into the same boxes, and right-clicking the form opens a ColorDialog for the
' background. Closing the form saves the boxes again. StartButton2 and Timer2 run a separate
' three-minute countdown shown in TimeLabel2.
Imports System.Globalization
Imports System.IO
Public Class Form1
  ''' <summary>
  ''' Countdown state for Timer2, in whole seconds; StartButton2_Click sets it to 180 before Timer2
  ''' is started, and Timer2_Tick counts it down.
  ''' </summary>
  Dim remainingSeconds As Integer = 60

  ''' <summary>
  ''' Folder of the executable; the ini file, its backup copy and the saved settings all live here.
  ''' </summary>
  Private ReadOnly MyPath As String = Application.StartupPath
  Private ReadOnly DokyumentoPath As String = System.Environment.GetFolderPath(
              System.Environment.SpecialFolder.LocalApplicationData)
  Private ReadOnly MyDokyumentoPath As String

  ''' <summary>
  ''' Full path of the ini, assigned each time SAVE_ini_Form1 runs.
  ''' </summary>
  Dim MyPathINI As String

  ''' <summary>
  ''' The Tim* strings are filled by Timer1_Tick from a single reading of the clock, each as a
  ''' zero-padded field such as "05".
  ''' </summary>
  Dim TimYMDHMS As String
  Dim TimYMDHM As String
  Dim TimY As String
  Dim TimM As String
  Dim TimD As String
  Dim TimH As String
  Dim TimMm As String
  Dim TimS As String
  Dim TimFFFF As String
  Dim TimDDDD As String
  Dim LatestVer As String '「タイトル文字列」のバージョン一致チェック

  Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Me.Left = 10
    Me.Top = 10
    ' Must run before the next lines overwrite the title, because LOAD_ini_Form1 compares this
    ' designer title with the Version value in the ini to decide whether to convert the file.
    LatestVer = Me.Text '「タイトル文字列」のバージョン一致チェック
    Me.Width = 255
    Me.Height = 153
    Me.Text = "Tim_1010p" '最新バージョン記録
    ' Timer2 stays off until StartButton2 is clicked.
    Timer2.Enabled = False

    ' Loading comes before the font and colour blocks below, because they read the text boxes that
    ' the ini fills, and the ini may also move the window.
    Call LOAD_ini_Form1()
    Try


      ' Any negative coordinate, including -32000, is reset to 20 by the first two checks, so a
      ' saved off-screen position still opens visible near the top-left.
      If 0 > Me.Left Then : Me.Left = 20 : End If
      If 0 > Me.Top Then : Me.Top = 20 : End If
      If Me.Left = -32000 Then : Me.Left = 20 : End If
      If Me.Top = -32000 Then : Me.Top = 20 : End If
    Catch ex As Exception

    End Try

    '--------フォントのサイズ&色------------------
    Try
      ' Size comes from Tim1_TextBox2 through CInt, so a saved size of "14.25" becomes 14. Any
      ' parse failure in this block jumps to the empty Catch, and Label1 keeps its designer font
      ' and colour.
      Dim fontsize As Integer

      fontsize = CInt(Tim1_TextBox2.Text)

      Dim strColor As String = Tim1_TextBox3.Text ' "255, 255, 192"
      Dim temp As Integer, Red As Integer, Green As Integer, Blue As Integer
      ' The colour text is split at its first two commas: "255, 255, 192" gives "255", " 255" and
      ' " 192", and CInt ignores the surrounding spaces. A string with fewer than two commas makes
      ' IndexOf return -1, so Substring throws.
      temp = strColor.IndexOf(",")
      Dim strR As String = strColor.Substring(0, temp)
      Red = CInt(strR)  ' Redにint型として代入
      strColor = strColor.Remove(0, temp + 1)

      temp = strColor.IndexOf(",")
      Dim strG As String = strColor.Substring(0, temp)
      Green = CInt(strG) ' Greenにint型として代入
      strColor = strColor.Remove(0, temp + 1)

      Dim strB As String = strColor
      Blue = CInt(strB)    ' Blueにint型として代入
      ' Color.FromArgb throws for any part outside 0 to 255, which also lands in the Catch.
      Me.Label1.ForeColor = Color.FromArgb(Red, Green, Blue)

      Dim fstyle1 As System.Drawing.FontStyle = Drawing.FontStyle.Regular
      ' Only the exact text "True" turns a style on; the right-click handlers write "True" or
      ' "False" into these boxes.
      If Tim1_TextBox4.Text = "True" Then fstyle1 = fstyle1 Or Drawing.FontStyle.Bold
      If Tim1_TextBox5.Text = "True" Then fstyle1 = fstyle1 Or Drawing.FontStyle.Italic
      If Tim1_TextBox6.Text = "True" Then fstyle1 = fstyle1 Or Drawing.FontStyle.Underline
      Me.Label1.Font = New Font(Tim1_TextBox1.Text, fontsize, fstyle1)
    Catch ex As Exception
    End Try

    ' Same parsing for Label2, driven by the Tim2 boxes.
    Try
    Dim fontsize As Integer

    fontsize = CInt(Tim2_TextBox2.Text)

    Dim strColor As String = Tim2_TextBox3.Text ' "255, 255, 192"
    Dim temp As Integer, Red As Integer, Green As Integer, Blue As Integer
    temp = strColor.IndexOf(",")
    Dim strR As String = strColor.Substring(0, temp)
    Red = CInt(strR)  ' Redにint型として代入
    strColor = strColor.Remove(0, temp + 1)

    temp = strColor.IndexOf(",")
    Dim strG As String = strColor.Substring(0, temp)
    Green = CInt(strG) ' Greenにint型として代入
    strColor = strColor.Remove(0, temp + 1)

    Dim strB As String = strColor
    Blue = CInt(strB)    ' Blueにint型として代入
    Me.Label2.ForeColor = Color.FromArgb(Red, Green, Blue)

    Dim fstyle2 As System.Drawing.FontStyle = Drawing.FontStyle.Regular
    If Tim2_TextBox4.Text = "True" Then fstyle2 = fstyle2 Or Drawing.FontStyle.Bold
    If Tim2_TextBox5.Text = "True" Then fstyle2 = fstyle2 Or Drawing.FontStyle.Italic
    If Tim2_TextBox6.Text = "True" Then fstyle2 = fstyle2 Or Drawing.FontStyle.Underline
    Me.Label2.Font = New Font(Tim2_TextBox1.Text, fontsize, fstyle2)
      Catch ex As Exception
    End Try

    '--------formの色------------------
    Try
      ' Form background uses the same "R,G,B" text, held in TextBox1 and written by Me_MouseDown.
      Dim strColor As String = TextBox1.Text ' "255, 255, 192"
      Dim tempf As Integer, Redf As Integer, Greenf As Integer, Bluef As Integer
      tempf = strColor.IndexOf(",")
      Dim strRf As String = strColor.Substring(0, tempf)
      Redf = CInt(strRf)  ' Redにint型として代入
      strColor = strColor.Remove(0, tempf + 1)

      tempf = strColor.IndexOf(",")
      Dim strGf As String = strColor.Substring(0, tempf)
      Greenf = CInt(strGf) ' Greenにint型として代入
      strColor = strColor.Remove(0, tempf + 1)

      Dim strBf As String = strColor
      Bluef = CInt(strBf)    ' Blueにint型として代入

      Me.BackColor = Color.FromArgb(Redf, Greenf, Bluef)
    Catch ex As Exception

    End Try

    ' The first tick comes one second after load, so until then the labels show their designer
    ' text.
    Timer1.Interval = 1000
    Timer1.Enabled = True

    'これをしないと上にあるラベルを初期クリア出来ズ　初期クリア
    TimeLabel2.Text = "03:00"
    ' The interval is set here, but Timer2 still stays disabled.
    Timer2.Interval = 1000
  End Sub

  '初期化用の「ini」ファイル読み込み
  Private Sub LOAD_ini_Form1()
    ' Name of the backup file; the version branch below sets it again before it is used.
    Dim sf As String = "Tim_1010p_VerXXxx.ini"
    Dim file As StreamReader = Nothing
    Dim IniLine As String
    Dim KeyValue(256) As String
    Dim KeyValueSeparator As String = "="

    Try
      ' Same folder as MyPath, so reading and saving use one file.
      Dim LOAD_PathINI = Application.StartupPath & "\Tim_1010p.ini"
      file = New StreamReader(LOAD_PathINI)
      Do While file.Peek() > -1
        IniLine = file.ReadLine()
        ' Lines starting with "[" are section headers and are skipped. Keys are matched wherever
        ' they appear, so sections have no effect on loading.
        If Mid(IniLine, 1, 1) <> "[" Then
          ' Splitting on "=" and then joining every piece after the first restores values that
          ' contain "=": "Tim1_T10=a=b" splits into three parts, and KeyValue(1) ends as "a=b".
          KeyValue = IniLine.Split(CChar(KeyValueSeparator))
          For i = 2 To KeyValue.Length - 1
            KeyValue(1) = KeyValue(1) & KeyValueSeparator & KeyValue(i)
          Next
          ' Each known key fills one control or property; unknown keys fall to Case Else and
          ' change nothing.
          Select Case KeyValue(0)
            Case "Version"
              Me.Text = KeyValue(1)
            Case "Form1_Left"
              Me.Left = CInt(KeyValue(1))
            Case "Form1_Top"
              Me.Top = CInt(KeyValue(1))

            Case "Tim1_T1"
              Tim1_TextBox1.Text = KeyValue(1)
            Case "Tim1_T2"
              Tim1_TextBox2.Text = KeyValue(1)
            Case "Tim1_T3"
              Tim1_TextBox3.Text = KeyValue(1)
            Case "Tim1_T4"
              Tim1_TextBox4.Text = KeyValue(1)
            Case "Tim1_T5"
              Tim1_TextBox5.Text = KeyValue(1)
            Case "Tim1_T6"
              Tim1_TextBox6.Text = KeyValue(1)
            Case "Tim1_T7"
              Tim1_TextBox7.Text = KeyValue(1)
            Case "Tim1_T10"
              Tim1_TextBox10.Text = KeyValue(1)

            Case "Tim2_T1"
              Tim2_TextBox1.Text = KeyValue(1)
            Case "Tim2_T2"
              Tim2_TextBox2.Text = KeyValue(1)
            Case "Tim2_T3"
              Tim2_TextBox3.Text = KeyValue(1)
            Case "Tim2_T4"
              Tim2_TextBox4.Text = KeyValue(1)
            Case "Tim2_T5"
              Tim2_TextBox5.Text = KeyValue(1)
            Case "Tim2_T6"
              Tim2_TextBox6.Text = KeyValue(1)
            Case "Tim2_T7"
              Tim2_TextBox7.Text = KeyValue(1)
            Case "Tim2_T10"
              Tim2_TextBox10.Text = KeyValue(1)

            Case "Me_Color"
              TextBox1.Text = KeyValue(1)

            Case Else
              KeyValue(1) = KeyValue(1)
          End Select
        End If
      Loop
      file.Close()

      ' A Version value that differs from the designer title marks an older file. It is renamed to
      ' the backup name, and a fresh file is written from the values just loaded.
      If Me.Text <> LatestVer Then
        Dim VerUP As String = Me.Text
        Select Case VerUP
          Case Me.Text
            sf = "Tim_1010p_XXxx.ini" '()を保存してるかも
          Case Else
            sf = "Tim_1010p_XXxx.ini"
        End Select
        MsgBox(" Tim_1010.ini ファイル を 新しいファイルにに変換して" & vbCrLf &
               "古いファイルは " & sf & " に変更します。")
        Me.Text = LatestVer
        ' Delete comes first because File.Move throws when the target already exists; File.Delete
        ' does not throw when the file is absent.
        System.IO.File.Delete(MyPath & "\" & sf)
        System.IO.File.Move(MyPath & "\Tim_1010p.ini", MyPath & "\" & sf)
        ' The title was reset to LatestVer just before this call, so the rewritten file carries
        ' the current version and the next load skips this branch.
        Call SAVE_ini_Form1()
      End If

    Catch ex As Exception
      ' VB error 53 is "file not found": a missing ini is created from the designer defaults. Any
      ' other error is ignored, and whatever was loaded before it remains.
      If Err.Number = 53 Then
        MsgBox(" Tim_1010p.ini の設定ファイルが確認できません。 " & vbCrLf & "　Tim_1010p.ini ファイルを新規で作成します。　")
        Me.Text = LatestVer
        Call SAVE_ini_Form1()
      End If
    Finally
      ' Closing an already closed reader does nothing, so this is harmless after the Close inside
      ' Try.
      If file IsNot Nothing Then file.Close()
    End Try
  End Sub

  Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
    ' Settings are saved before End stops the application.
    Call SAVE_ini_Form1()
    End
  End Sub

  '「ini」ファイルの書き込み
  Private Sub SAVE_ini_Form1()
    Try
      ' The StreamWriter replaces any existing file. The keys written here are the same ones
      ' LOAD_ini_Form1 matches, and section lines only need to start with "[" for the loader to
      ' skip them.
      MyPathINI = MyPath & "\Tim_1010p.ini"
      Dim writer As New StreamWriter(MyPathINI)
      writer.WriteLine("[Version]")
      writer.WriteLine("Version=" & Me.Text)
      writer.WriteLine("[EOF]")

      writer.WriteLine("[Form1_LT]")
      writer.WriteLine("Form1_Left=" & Me.Left.ToString())
      writer.WriteLine("Form1_Top=" & Me.Top.ToString())
      writer.WriteLine("[EOF]")

      writer.WriteLine("[Tim1")
      writer.WriteLine("Tim1_T1=" & Tim1_TextBox1.Text)
      writer.WriteLine("Tim1_T2=" & Tim1_TextBox2.Text)
      writer.WriteLine("Tim1_T3=" & Tim1_TextBox3.Text)
      writer.WriteLine("Tim1_T4=" & Tim1_TextBox4.Text)
      writer.WriteLine("Tim1_T5=" & Tim1_TextBox5.Text)
      writer.WriteLine("Tim1_T6=" & Tim1_TextBox6.Text)
      writer.WriteLine("Tim1_T7=" & Tim1_TextBox7.Text)
      writer.WriteLine("Tim1_T10=" & Tim1_TextBox10.Text)
      writer.WriteLine("[EOF]")

      writer.WriteLine("[Tim2")
      writer.WriteLine("Tim2_T1=" & Tim2_TextBox1.Text)
      writer.WriteLine("Tim2_T2=" & Tim2_TextBox2.Text)
      writer.WriteLine("Tim2_T3=" & Tim2_TextBox3.Text)
      writer.WriteLine("Tim2_T4=" & Tim2_TextBox4.Text)
      writer.WriteLine("Tim2_T5=" & Tim2_TextBox5.Text)
      writer.WriteLine("Tim2_T6=" & Tim2_TextBox6.Text)
      writer.WriteLine("Tim2_T7=" & Tim2_TextBox7.Text)
      writer.WriteLine("Tim2_T10=" & Tim2_TextBox10.Text)
      writer.WriteLine("[EOF]")

      writer.WriteLine("[Me_Color]")
      writer.WriteLine("Me_Color=" & TextBox1.Text)

      writer.WriteLine("[EOF]")
      writer.Close()
    Catch ex As Exception
      ' A failed save only shows a message, so closing still goes ahead.
      MsgBox(" Tim_1010p.ini に設定を保存できません。 " & vbCrLf & ex.Message)
    Finally
    End Try
  End Sub

  Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

    Try


      ' One DateTime.Now read feeds every field, so the date and time shown always belong to the
      ' same instant.
      Dim TimNow As DateTime = DateTime.Now
      TimY = TimNow.ToString("yyyy") '2014
      TimM = TimNow.ToString("MM") '01
      TimD = TimNow.ToString("dd") '11
      TimH = TimNow.ToString("HH") '11
      TimMm = TimNow.ToString("mm") '11
      TimS = TimNow.ToString("ss") '11
      TimFFFF = TimNow.ToString("ff") '11

      Dim ci As System.Globalization.CultureInfo
      ci = New System.Globalization.CultureInfo("ja-JP")
      ' Only the weekday name comes from this culture, for example 金曜日. Year, month and day come
      ' from the calls above, all on the same reading of the clock.
      ci.DateTimeFormat.Calendar = New System.Globalization.JapaneseCalendar
      TimDDDD = TimNow.ToString("dddd", ci)

      ' Label1 becomes "yyyy/MM/dd" plus two spaces and the Japanese weekday, and Label2 becomes
      ' "HH:mm:ss" in 24-hour form.
      Label1.Text = TimY & "/" & TimM & "/" & TimD & "  " & TimDDDD
      Label2.Text = TimH & ":" & TimMm & ":" & TimS


    Catch ex As Exception
    Finally
    End Try

  End Sub

  ''' <summary>
  ''' Right-click only. The handler builds the current font from the Tim1 boxes, opens a FontDialog
  ''' preset to it, copies the choice back into the boxes and Label1, and then re-derives the three
  ''' style flags from Tim1_TextBox7.
  ''' </summary>
  Private Sub Label1_MouseDown(sender As Object, e As MouseEventArgs) Handles Label1.MouseDown
    If e.Button = Windows.Forms.MouseButtons.Right Then
      'フォントスタイルの設定   Tim1_TextBox1

      'フォント名，フォントサイズ，フォントスタイル

      Dim fontstyle As System.Drawing.FontStyle = System.Drawing.FontStyle.Regular
      Dim fontname As String = Tim1_TextBox1.Text
      Dim fontsize As Single = Convert.ToSingle(Tim1_TextBox2.Text)
      Dim fontsColor As String = Tim1_TextBox3.Text
      If Tim1_TextBox4.Text = "True" Then
        fontstyle = fontstyle Or System.Drawing.FontStyle.Bold
      Else : fontstyle = fontstyle And (Not System.Drawing.FontStyle.Bold)
      End If
      If Tim1_TextBox5.Text = "True" Then
        fontstyle = fontstyle Or System.Drawing.FontStyle.Italic
      Else : fontstyle = fontstyle And (Not System.Drawing.FontStyle.Italic)
      End If
      If Tim1_TextBox6.Text = "True" Then
        fontstyle = fontstyle Or System.Drawing.FontStyle.Underline
      Else : fontstyle = fontstyle And (Not System.Drawing.FontStyle.Underline)
      End If
      'フォントオブジェクトの作成
      Dim fnt As New System.Drawing.Font(fontname, fontsize, fontstyle)

      ' Tim1_TextBox3.BackColor carries the stored colour into the dialog. If parsing fails, it
      ' keeps whatever colour it had before.
      Try
        Dim strColor As String = Tim1_TextBox3.Text ' "255, 255, 192"
        Dim tempf3 As Integer, Redf3 As Integer, Greenf3 As Integer, Bluef3 As Integer
        tempf3 = strColor.IndexOf(",")
        Dim strRf3 As String = strColor.Substring(0, tempf3)
        Redf3 = CInt(strRf3)  ' Redにint型として代入
        strColor = strColor.Remove(0, tempf3 + 1)

        tempf3 = strColor.IndexOf(",")
        Dim strGf3 As String = strColor.Substring(0, tempf3)
        Greenf3 = CInt(strGf3) ' Greenにint型として代入
        strColor = strColor.Remove(0, tempf3 + 1)

        Dim strBf3 As String = strColor
        Bluef3 = CInt(strBf3)    ' Blueにint型として代入
        Tim1_TextBox3.BackColor = Color.FromArgb(Redf3, Greenf3, Bluef3)
      Catch ex As Exception
      End Try

      Try
        Using frm As New FontDialog()

          With frm
            'ダイアログボックスに初期選択するフォントを指定する
            .Font = fnt
            ' ShowColor must be True for the dialog to offer and return a colour.
            .Color = Tim1_TextBox3.BackColor
            .ShowColor = True
          End With

          'ダイアログボックスを表示する
          If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            '選択されたフォントとサイズ，色を表示する

            Tim1_TextBox10.Text = String.Format("{0}, {1}, {2}", frm.Font.Name, frm.Font.Size, frm.Color.Name)


          Tim1_TextBox1.Font = frm.Font
          Tim1_TextBox1.Text = frm.Font.Name
          Tim1_TextBox2.Text = frm.Font.Size.ToString()

          Tim1_TextBox3.BackColor = frm.Color

          ' Text set on Label1 here lasts only until the next Timer1 tick rewrites it with the
          ' date.
          Label1.Font = frm.Font
          Label1.Text = frm.Font.Name
          Label1.Text = frm.Font.Size.ToString()
          Label1.ForeColor = frm.Color

          ' Stored without spaces, for example "255,255,192", which the comma parser in Form1_Load
          ' accepts.
          Dim strColor As String = frm.Color.R & "," & frm.Color.G & "," & frm.Color.B  '  "255, 255, 192"
          Tim1_TextBox3.Text = strColor

          Dim fstyle As System.Drawing.FontStyle = frm.Font.Style
          ' FontStyle.ToString gives flag names such as "Bold, Italic" or "Regular", which the
          ' substring tests below search.
          Tim1_TextBox7.Text = fstyle.ToString()

          End If

        End Using
      Catch ex As Exception
      End Try

      Try
      ' This runs whether the dialog was accepted or cancelled. On cancel, Tim1_TextBox7 still
      ' holds its earlier value, so the flags are rebuilt from that; "Regular" sets all three to
      ' "False".
      Dim fstyle As String = Tim1_TextBox7.Text  '"Blod Italic Underline "
    Dim fname As String = Tim1_TextBox1.Text '"MS UI Gothic"
    Dim fnsize As Single = Convert.ToSingle(Tim1_TextBox2.Text) '14

    Dim solidbrsh As New SolidBrush(Tim1_TextBox3.BackColor) '(Color.FromArgb(128,0,0))

    Dim blestyle As Boolean = fstyle.Contains("Bold")
    Dim itastyle As Boolean = fstyle.Contains("Italic")
    Dim undstyle As Boolean = fstyle.Contains("Underline")


    If blestyle = True Then
      Tim1_TextBox4.Text = "True"
    Else : Tim1_TextBox4.Text = "False"
    End If
    If itastyle = True Then
      Tim1_TextBox5.Text = "True"
    Else : Tim1_TextBox5.Text = "False"
    End If
    If undstyle = True Then
      Tim1_TextBox6.Text = "True"
    Else : Tim1_TextBox6.Text = "False"
    End If
    solidbrsh.Dispose()

    Catch ex As Exception
    Finally
    End Try

  End If
  End Sub

  'Tim2
  Private Sub Label2_MouseDown(sender As Object, e As MouseEventArgs) Handles Label2.MouseDown
    ' Mirror of Label1_MouseDown, working on the Tim2 boxes and Label2; Label2 text is likewise
    ' replaced on the next Timer1 tick.
    If e.Button = Windows.Forms.MouseButtons.Right Then
      'フォントスタイルの設定   Tim2_TextBox1

      'フォント名，フォントサイズ，フォントスタイル

      Dim fontstyle As System.Drawing.FontStyle = System.Drawing.FontStyle.Regular
      Dim fontname As String = Tim2_TextBox1.Text
      Dim fontsize As Single = Convert.ToSingle(Tim2_TextBox2.Text)
      Dim fontsColor As String = Tim2_TextBox3.Text
      If Tim2_TextBox4.Text = "True" Then
        fontstyle = fontstyle Or System.Drawing.FontStyle.Bold
      Else : fontstyle = fontstyle And (Not System.Drawing.FontStyle.Bold)
      End If
      If Tim2_TextBox5.Text = "True" Then
        fontstyle = fontstyle Or System.Drawing.FontStyle.Italic
      Else : fontstyle = fontstyle And (Not System.Drawing.FontStyle.Italic)
      End If
      If Tim2_TextBox6.Text = "True" Then
        fontstyle = fontstyle Or System.Drawing.FontStyle.Underline
      Else : fontstyle = fontstyle And (Not System.Drawing.FontStyle.Underline)
      End If
      'フォントオブジェクトの作成
      Dim fnt As New System.Drawing.Font(fontname, fontsize, fontstyle)

      Try
        Dim strColor As String = Tim2_TextBox3.Text ' "255, 255, 192"
        Dim tempf3 As Integer, Redf3 As Integer, Greenf3 As Integer, Bluef3 As Integer
        tempf3 = strColor.IndexOf(",")
        Dim strRf3 As String = strColor.Substring(0, tempf3)
        Redf3 = CInt(strRf3)  ' Redにint型として代入
        strColor = strColor.Remove(0, tempf3 + 1)

        tempf3 = strColor.IndexOf(",")
        Dim strGf3 As String = strColor.Substring(0, tempf3)
        Greenf3 = CInt(strGf3) ' Greenにint型として代入
        strColor = strColor.Remove(0, tempf3 + 1)

        Dim strBf3 As String = strColor
        Bluef3 = CInt(strBf3)    ' Blueにint型として代入
        Tim2_TextBox3.BackColor = Color.FromArgb(Redf3, Greenf3, Bluef3)
      Catch ex As Exception
      End Try

      Try
        Using frm As New FontDialog()

          With frm
            'ダイアログボックスに初期選択するフォントを指定する
            .Font = fnt
            .Color = Tim2_TextBox3.BackColor
            .ShowColor = True
          End With

          'ダイアログボックスを表示する
          If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            '選択されたフォントとサイズ，色を表示する

            Tim2_TextBox10.Text = String.Format("{0}, {1}, {2}", frm.Font.Name, frm.Font.Size, frm.Color.Name)


            Tim2_TextBox1.Font = frm.Font
            Tim2_TextBox1.Text = frm.Font.Name
            Tim2_TextBox2.Text = frm.Font.Size.ToString()

            Tim2_TextBox3.BackColor = frm.Color

            ' The font and colour persist, while the text shown is temporary.
            Label2.Font = frm.Font
            Label2.Text = frm.Font.Name
            Label2.Text = frm.Font.Size.ToString()
            Label2.ForeColor = frm.Color

            Dim strColor As String = frm.Color.R & "," & frm.Color.G & "," & frm.Color.B  '  "255, 255, 192"
            Tim2_TextBox3.Text = strColor

            Dim fstyle As System.Drawing.FontStyle = frm.Font.Style
            Tim2_TextBox7.Text = fstyle.ToString()

          End If

        End Using
      Catch ex As Exception
      End Try

      Try
        Dim fstyle As String = Tim2_TextBox7.Text  '"Blod Italic Underline "
        Dim fname As String = Tim2_TextBox1.Text '"MS UI Gothic"
        Dim fnsize As Single = Convert.ToSingle(Tim2_TextBox2.Text) '14

        Dim solidbrsh As New SolidBrush(Tim2_TextBox3.BackColor) '(Color.FromArgb(128,0,0))

        Dim blestyle As Boolean = fstyle.Contains("Bold")
        Dim itastyle As Boolean = fstyle.Contains("Italic")
        Dim undstyle As Boolean = fstyle.Contains("Underline")


        If blestyle = True Then
          Tim2_TextBox4.Text = "True"
        Else : Tim2_TextBox4.Text = "False"
        End If
        If itastyle = True Then
          Tim2_TextBox5.Text = "True"
        Else : Tim2_TextBox5.Text = "False"
        End If
        If undstyle = True Then
          Tim2_TextBox6.Text = "True"
        Else : Tim2_TextBox6.Text = "False"
        End If
        solidbrsh.Dispose()

      Catch ex As Exception
      Finally
      End Try

    End If
  End Sub

  ''' <summary>
  ''' Fires only on the bare form surface, because right-clicks on the labels go to their own
  ''' handlers.
  ''' </summary>
  Private Sub Me_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
    If e.Button = Windows.Forms.MouseButtons.Right Then

      'ダイアログボックスを表示する
      Dim result As DialogResult = ColorDialog1.ShowDialog()

      'OKボタンがクリックされたとき、選択された色を表示する
      If result = DialogResult.OK Then
        ' TextBox1 keeps the colour as "R,G,B" so that the save on close and the next Form1_Load
        ' reproduce it.
        Me.BackColor = ColorDialog1.Color
        TextBox1.BackColor = ColorDialog1.Color

        Dim strColor As String = ColorDialog1.Color.R & "," & ColorDialog1.Color.G & "," & ColorDialog1.Color.B
        TextBox1.Text = strColor
      End If

    End If
  End Sub


  Private Sub StartButton2_Click(sender As Object, e As EventArgs) Handles StartButton2.Click
    Timer2.Interval = 1000
    remainingSeconds = 180 '3分 
    Timer2.Start()
    ' Disabled so the countdown cannot be restarted while it runs; Timer2_Tick re-enables it at
    ' the end.
    StartButton2.Enabled = False
  End Sub

  ''' <summary>
  ''' Each tick first shows the current count, then decrements it and shows the new value. From 180
  ''' the first tick ends showing 02:59. The tick that takes 1 to 0 shows 00:00, and only the
  ''' following tick stops the timer and shows the message.
  ''' </summary>
  Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
    ' In a TimeSpan custom format the colon must be escaped as "\:".
    Dim ts As New TimeSpan(0, 0, remainingSeconds)
    TimeLabel2.Text = ts.ToString("mm\:ss")
    If remainingSeconds > 0 Then
      remainingSeconds -= 1
      UpdateDisplay()

    Else
      ' The timer is stopped before the modal message box, so no further ticks arrive while it is
      ' open.
      Timer2.Stop()
      MessageBox.Show("時間になりました！")
      ' Restores the idle display that Form1_Load also sets.
      TimeLabel2.Text = "03:00"
      StartButton2.Enabled = True
    End If
  End Sub

  ''' <summary>
  ''' Splits the remaining seconds for display: 179 gives 2 minutes and 59 seconds, shown as
  ''' "02:59".
  ''' </summary>
  Private Sub UpdateDisplay()
    Dim minutes As Integer = remainingSeconds \ 60
    Dim seconds As Integer = remainingSeconds Mod 60
    TimeLabel2.Text = $"{minutes:D2}:{seconds:D2}"
  End Sub

  Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
    ' Switches between the 153-pixel height set in Form1_Load and 287. Any other current height,
    ' for example after a manual resize, returns to 153.
    If Me.Height = 153 Then 'フォームサイズの切り替え
      Me.Height = 287
    Else : Me.Height = 153
    End If
  End Sub
End Class
