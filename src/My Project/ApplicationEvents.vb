Imports System.Threading

Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Reads the settings beside the exe into Form1 and hands it the named wait handle that
        ''' WaitStartUpNext blocks on. When another instance already holds the handle and a second
        ''' start is not allowed, the handle is signalled, which brings that window forward, and
        ''' this start ends.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            Dim config As LogViewerConfig = LogViewerConfig.Load(IO.Path.Combine(My.Application.Info.DirectoryPath, "mhf_logview.cfg"))

            Dim createdNew As Boolean
            Dim waitEvent As New EventWaitHandle(False, EventResetMode.AutoReset, "mhfclv098", createdNew)
            If Not createdNew AndAlso Not config.CanStartUpNext Then
                waitEvent.Set()
                e.Cancel = True
                Exit Sub
            End If

            Form1.Config = config
            Form1.WaitEvent = waitEvent
        End Sub
    End Class
End Namespace
