' Stand-ins for two outside programs the log viewer works with, in one console program:
'   StandIns.exe growl [password]                    the Growl notification program (GrowlStandIn)
'   StandIns.exe game <installdir> [delayMs] [rounds] the online game writing its logs (GameStandIn)
Module Program
    Function Main(ByVal args As String()) As Integer
        Dim mode As String = If(args.Length > 0, args(0).ToLowerInvariant(), String.Empty)
        If mode = "growl" Then
            Dim listener As New GrowlStandIn(If(args.Length > 1, args(1), String.Empty))
            listener.Run()
            Return 0
        ElseIf mode = "game" AndAlso args.Length > 1 Then
            Dim game As New GameStandIn(args(1))
            If args.Length > 2 Then game.Delay = CInt(args(2))
            If args.Length > 3 Then game.Rounds = CInt(args(3))
            game.Run()
            Return 0
        End If
        Console.Error.WriteLine("usage: StandIns.exe growl [password]")
        Console.Error.WriteLine("       StandIns.exe game <installdir> [delayMs=1000] [rounds=1]")
        Return 2
    End Function
End Module
