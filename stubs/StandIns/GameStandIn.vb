' Stand-in for the online game whose logs the viewer reads: it lays out an install folder
' (チャットログ, ショートメール), writes a version 2 chat log line by line while it "plays", the file
' kept open for writing, and drops a short mail file at the end of each round.

''' <summary>
''' Writes Shift_JIS (code page 932) text with CR LF line ends, one flushed line at a time.
''' </summary>
''' <remarks>
''' Chat log: "MHF-FO ChatLog Start yyyy/MM/dd HH:mm:ss Format Version 2.0.0", a second line, then
''' "yyyy/MM/dd HH:mm:ss" TYPE ID NAME TOID TONAME CONTENTS separated by TABs. In P lines the
''' player's own side carries the placeholder name MyName (the viewer's LogInfo.DefaultMyName).
''' Short mail: five lines: date, sender ID, sender name, subject, body.
''' </remarks>
Public Class GameStandIn

    ''' <summary>
    ''' The placeholder the game writes for the player's own name in P lines.
    ''' </summary>
    Public Const MyName As String = "[自分]"
    Private Const MyID As String = "mz26kp90"
    Private Const TimeFormat As String = "yyyy/MM/dd HH:mm:ss"

    Private Shared ReadOnly SJIS As Encoding = Encoding.GetEncoding(932)

    ''' <summary>
    ''' One round of play: TYPE, ID, NAME, TOID, TONAME, CONTENTS.
    ''' </summary>
    Private Shared ReadOnly Script()() As String = {
        New String() {"SYSTEM", "", "", "", "", "メゼポルタ広場に入りました。"},
        New String() {"A", "", "", "", "", "【お知らせ】本日 20:00 より狩猟祭が始まります。"},
        New String() {"A", "yk30hn72", "ユウキ", "", "", "こんばんは！募集見てくれた人いますか？"},
        New String() {"F", "sr81mt05", "サクラ", "", "", "ここ人多いね～"},
        New String() {"F", "", "ネコ嬢", "", "", "いらっしゃいませニャ。ご用は何ですかニャ？"},
        New String() {"G", "", "", "", "", "猟団ランクが上がりました。"},
        New String() {"G", "tk44rb19", "タケル", "", "", "猟団の皆さん、素材集め手伝います"},
        New String() {"Q", "", "", "", "", "ハナさんがパーティに参加しました。"},
        New String() {"Q", "hn07qz63", "ハナ", "", "", "よろしくお願いします！"},
        New String() {"Q", "yk30hn72", "ユウキ", "", "", "@準備OK"},
        New String() {"P", MyID, MyName, "sr81mt05", "サクラ", "あとで一緒に行きませんか？"},
        New String() {"P", "sr81mt05", "サクラ", MyID, MyName, "いいよ、30分後にね"},
        New String() {"C", "tk44rb19", "タケル", "", "", "同盟のみんな、週末の予定は？"},
        New String() {"H", "hn07qz63", "ハナ", "", "", "大討伐、第二陣が出発します"}
    }

    Private ReadOnly _InstallDir As String

    Public Sub New(ByVal installDir As String)
        _InstallDir = installDir
    End Sub

    Private _Delay As Integer = 1000
    ''' <summary>
    ''' The pause after each line, in milliseconds.
    ''' </summary>
    Public Property Delay() As Integer
        Get
            Return _Delay
        End Get
        Set(ByVal value As Integer)
            _Delay = value
        End Set
    End Property

    Private _Rounds As Integer = 1
    ''' <summary>
    ''' How many times the script is played, each round ending with a short mail.
    ''' </summary>
    Public Property Rounds() As Integer
        Get
            Return _Rounds
        End Get
        Set(ByVal value As Integer)
            _Rounds = value
        End Set
    End Property

    Public Sub Run()
        Dim logDir As String = Path.Combine(_InstallDir, "チャットログ")
        Dim mailDir As String = Path.Combine(_InstallDir, "ショートメール")
        Directory.CreateDirectory(logDir)
        Directory.CreateDirectory(mailDir)

        Dim start As Date = Date.Now
        Dim logPath As String = Path.Combine(logDir, "mhflog_" & start.ToString("yyyyMMdd_HHmmss", CultureInfo.InvariantCulture) & ".txt")
        Console.WriteLine("[game] {0}", logPath)

        Using writer As New StreamWriter(New FileStream(logPath, FileMode.Create, FileAccess.Write, FileShare.Read), SJIS)
            writer.NewLine = vbCrLf
            writer.AutoFlush = True
            ' The two header lines go out together, as the game writes them.
            WriteLine(writer, "MHF-FO ChatLog Start " & Stamp(start) & " Format Version 2.0.0" & vbCrLf & "--------------------------------")

            For round As Integer = 1 To Rounds
                For Each entry As String() In Script
                    WriteLine(writer, Stamp(Date.Now) & vbTab & String.Join(vbTab, entry))
                Next
                DropMail(mailDir, round)
            Next
        End Using
    End Sub

    Private Sub WriteLine(ByVal writer As StreamWriter, ByVal line As String)
        writer.WriteLine(line)
        Console.WriteLine("[game] {0}", line)
        Threading.Thread.Sleep(Delay)
    End Sub

    ''' <summary>
    ''' Writes the mail beside the folder first and then moves it in, so that the file appears
    ''' in ショートメール complete.
    ''' </summary>
    Private Sub DropMail(ByVal mailDir As String, ByVal round As Integer)
        Dim now As Date = Date.Now
        Dim lines() As String = {Stamp(now), "sr81mt05", "サクラ", "狩猟のお誘い", String.Format("{0}回目のお誘いです。今夜一緒に狩りに行きましょう！", round)}
        Dim name As String = now.ToString("yyyyMMdd_HHmmss", CultureInfo.InvariantCulture) & "_" & round & ".txt"
        Dim temp As String = Path.Combine(_InstallDir, name & ".tmp")
        File.WriteAllText(temp, String.Join(vbCrLf, lines) & vbCrLf, SJIS)
        File.Move(temp, Path.Combine(mailDir, name))
        Console.WriteLine("[game] mail {0}", Path.Combine(mailDir, name))
    End Sub

    Private Shared Function Stamp(ByVal time As Date) As String
        Return time.ToString(TimeFormat, CultureInfo.InvariantCulture)
    End Function
End Class
