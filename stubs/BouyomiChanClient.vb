' Stand-in for the client of the BouyomiChan text-to-speech program, which no registry serves.
' It keeps its own queue of talk tasks and "speaks" them one at a time at a steady pace by
' printing each text with its parameters to the console. Only the members that Form1,
' BouyomiChanClientExtenstions and TalkTaskParameterDialog call are here.
''' <summary>
''' Queues talk tasks and works through them on a background thread, one task a second.
''' </summary>
''' <remarks>The counts and flags all come from that queue.</remarks>
Public Class BouyomiChanClient
    Implements IDisposable

    ''' <summary>
    ''' How long one talk task takes to "speak", in milliseconds.
    ''' </summary>
    Private Const SpeakTime As Integer = 1000

    ''' <summary>
    ''' Guards every field below and is pulsed whenever one of them changes.
    ''' </summary>
    Private ReadOnly _Lock As New Object
    Private ReadOnly _Tasks As New Queue(Of String)
    Private _Disposed As Boolean
    Private _Skip As Boolean

    ''' <summary>
    ''' Starts the speaker thread.
    ''' </summary>
    Public Sub New()
        Dim speaker As New Threading.Thread(AddressOf Speak)
        speaker.IsBackground = True
        speaker.Name = "BouyomiChanClient"
        speaker.Start()
    End Sub

    ''' <summary>
    ''' Queues a text to speak. -1 for speed, tone or volume means the speech program's default.
    ''' </summary>
    Public Sub AddTalkTask(ByVal sTalkText As String, ByVal iSpeed As Integer, ByVal iTone As Integer, ByVal iVolume As Integer, ByVal vType As VoiceType)
        Dim task As String = String.Format("{0} (speed={1} tone={2} volume={3} voice={4})", sTalkText, iSpeed, iTone, iVolume, vType)
        SyncLock _Lock
            _Tasks.Enqueue(task)
            Threading.Monitor.PulseAll(_Lock)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Drops every queued task; the one being spoken goes on.
    ''' </summary>
    Public Sub ClearTalkTasks()
        SyncLock _Lock
            _Tasks.Clear()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Ends the task being spoken.
    ''' </summary>
    Public Sub SkipTalkTask()
        SyncLock _Lock
            If _NowPlaying Then
                _Skip = True
                Threading.Monitor.PulseAll(_Lock)
            End If
        End SyncLock
    End Sub

    Private _Pause As Boolean
    ''' <summary>
    ''' While True, no further task is taken from the queue.
    ''' </summary>
    Public Property Pause() As Boolean
        Get
            SyncLock _Lock
                Return _Pause
            End SyncLock
        End Get
        Set(ByVal value As Boolean)
            SyncLock _Lock
                _Pause = value
                Threading.Monitor.PulseAll(_Lock)
            End SyncLock
        End Set
    End Property

    Private _NowPlaying As Boolean
    ''' <summary>
    ''' True while a task is being spoken.
    ''' </summary>
    Public ReadOnly Property NowPlaying() As Boolean
        Get
            SyncLock _Lock
                Return _NowPlaying
            End SyncLock
        End Get
    End Property

    ''' <summary>
    ''' The number of tasks waiting, the one being spoken left out.
    ''' </summary>
    Public ReadOnly Property TalkTaskCount() As Integer
        Get
            SyncLock _Lock
                Return _Tasks.Count
            End SyncLock
        End Get
    End Property

    ''' <summary>
    ''' Stops the speaker thread; queued tasks are not spoken.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        SyncLock _Lock
            _Disposed = True
            Threading.Monitor.PulseAll(_Lock)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Takes one task at a time while not paused, prints it, and holds it for SpeakTime unless it
    ''' is skipped or the client is disposed.
    ''' </summary>
    Private Sub Speak()
        SyncLock _Lock
            Do
                Do While Not _Disposed AndAlso (_Pause OrElse _Tasks.Count = 0)
                    Threading.Monitor.Wait(_Lock)
                Loop
                If _Disposed Then Exit Do

                Dim task As String = _Tasks.Dequeue()
                _NowPlaying = True
                _Skip = False
                Console.WriteLine("[BouyomiChan] " & task)

                Dim endTime As Date = Date.UtcNow.AddMilliseconds(SpeakTime)
                Do While Not _Skip AndAlso Not _Disposed
                    Dim rest As Integer = CInt((endTime - Date.UtcNow).TotalMilliseconds)
                    If rest <= 0 Then Exit Do
                    Threading.Monitor.Wait(_Lock, rest)
                Loop
                If _Skip Then Console.WriteLine("[BouyomiChan] (skipped)")
                _NowPlaying = False
            Loop
        End SyncLock
    End Sub
End Class
