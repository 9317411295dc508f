' Stand-in for the Growl notification program: a GNTP/1.0 listener on 127.0.0.1:23053 that takes
' REGISTER and NOTIFY messages, prints the application, notification type, title and text, keeps
' the registered applications, and answers -OK (or -ERROR as the protocol says).

''' <summary>
''' Listens on the loopback address only and serves each connection on its own thread until the
''' process is killed.
''' </summary>
''' <remarks>
''' A message is a first line "GNTP/1.0 ACTION ENCRYPTION [HASH:KEYHASH.SALT]" and header blocks,
''' each ended by a blank line; REGISTER has one more block for each notification type. Lines may
''' end in LF or CR LF. An encrypted message (AES) is one block after the first line, read with the
''' password given to the stand-in.
''' </remarks>
Public Class GrowlStandIn

    Public Const Port As Integer = 23053

    Private ReadOnly _Password As String
    ''' <summary>
    ''' Notification names by registered application name; guarded by SyncLock on itself.
    ''' </summary>
    Private ReadOnly _Registered As New Dictionary(Of String, HashSet(Of String))

    Public Sub New(ByVal password As String)
        _Password = password
    End Sub

    Public Sub Run()
        Dim listener As New TcpListener(IPAddress.Loopback, Port)
        listener.Start()
        Console.WriteLine("[Growl] listening on 127.0.0.1:{0}", Port)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim worker As New Threading.Thread(Sub() Serve(client))
            worker.IsBackground = True
            worker.Start()
        Loop
    End Sub

    Private Sub Serve(ByVal client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            stream.ReadTimeout = 5000
            Try
                Dim info() As String = ReadLine(stream).Trim().Split(" "c)
                If info.Length < 3 OrElse info(0) <> "GNTP/1.0" Then
                    Reply(stream, "-ERROR", "Error-Code: 301", "Error-Description: Unknown protocol")
                    Return
                End If
                Dim action As String = info(1)
                Dim keyInfo As String = If(info.Length > 3, info(3), String.Empty)

                Dim key() As Byte = Nothing
                If keyInfo <> String.Empty Then
                    key = CheckKey(keyInfo)
                    If key Is Nothing Then
                        Console.WriteLine("[Growl] {0} refused: its key does not match the password given to the stand-in", action)
                        Reply(stream, "-ERROR", "Response-Action: " & action, "Error-Code: 400", "Error-Description: Not authorized")
                        Return
                    End If
                End If

                Dim blocks As List(Of Dictionary(Of String, String))
                If info(2) = "NONE" Then
                    blocks = New List(Of Dictionary(Of String, String))
                    blocks.Add(ReadBlock(stream))
                    If action = "REGISTER" Then
                        For i As Integer = 1 To CInt(Header(blocks(0), "Notifications-Count", "0"))
                            blocks.Add(ReadBlock(stream))
                        Next
                    End If
                ElseIf info(2).StartsWith("AES:") AndAlso key IsNot Nothing Then
                    blocks = ParseBlocks(Decrypt(ReadEncrypted(stream), key, info(2).Substring(4)))
                Else
                    Reply(stream, "-ERROR", "Response-Action: " & action, "Error-Code: 300", "Error-Description: Unsupported encryption " & info(2))
                    Return
                End If

                Dim errorText As String = Handle(action, blocks)
                If errorText Is Nothing Then
                    Dim id As String = Header(blocks(0), "Notification-ID", String.Empty)
                    Reply(stream, "-OK", "Response-Action: " & action, If(action = "NOTIFY", "Notification-ID: " & id, Nothing))
                Else
                    Console.WriteLine("[Growl] {0} refused: {1}", action, errorText.Substring(5))
                    Reply(stream, "-ERROR", "Response-Action: " & action, "Error-Code: " & errorText.Substring(0, 3), "Error-Description: " & errorText.Substring(5))
                End If
            Catch ex As Exception
                Console.WriteLine("[Growl] connection dropped: {0}", ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Prints and records a message; returns Nothing, or "CODE: description" for an error answer.
    ''' </summary>
    Private Function Handle(ByVal action As String, ByVal blocks As List(Of Dictionary(Of String, String))) As String
        Dim app As String = Header(blocks(0), "Application-Name", String.Empty)
        SyncLock _Registered
            Select Case action
                Case "REGISTER"
                    Dim names As New HashSet(Of String)
                    Console.WriteLine("[Growl] REGISTER {0}", app)
                    For Each block In blocks.Skip(1)
                        names.Add(Header(block, "Notification-Name", String.Empty))
                        Console.WriteLine("[Growl]   type {0} ({1})", Header(block, "Notification-Name", String.Empty), Header(block, "Notification-Display-Name", String.Empty))
                    Next
                    _Registered(app) = names
                Case "NOTIFY"
                    Dim type As String = Header(blocks(0), "Notification-Name", String.Empty)
                    If Not _Registered.ContainsKey(app) Then Return "401: Unknown application " & app
                    If Not _Registered(app).Contains(type) Then Return "402: Unknown notification " & type
                    Console.WriteLine("[Growl] NOTIFY {0} / {1}: {2}: {3}", app, type, Header(blocks(0), "Notification-Title", String.Empty), Header(blocks(0), "Notification-Text", String.Empty))
                Case Else
                    Return "300: Unsupported request " & action
            End Select
        End SyncLock
        Return Nothing
    End Function

    Private Shared Function Header(ByVal block As Dictionary(Of String, String), ByVal name As String, ByVal defaultValue As String) As String
        Dim value As String = Nothing
        Return If(block.TryGetValue(name, value), value, defaultValue)
    End Function

    ''' <summary>
    ''' Reads one line (UTF-8) up to LF, without the line end.
    ''' </summary>
    Private Shared Function ReadLine(ByVal stream As NetworkStream) As String
        Dim bytes As New List(Of Byte)
        Do
            Dim b As Integer = stream.ReadByte()
            If b = -1 Then Throw New EndOfStreamException("closed before the end of the message")
            If b = 10 Then Exit Do
            bytes.Add(CByte(b))
        Loop
        Return Encoding.UTF8.GetString(bytes.ToArray()).TrimEnd(ControlChars.Cr)
    End Function

    ''' <summary>
    ''' Reads "Name: value" lines up to a blank line.
    ''' </summary>
    Private Shared Function ReadBlock(ByVal stream As NetworkStream) As Dictionary(Of String, String)
        Dim lines As New List(Of String)
        Do
            Dim line As String = ReadLine(stream)
            If line = String.Empty Then Exit Do
            lines.Add(line)
        Loop
        Return ParseBlocks(String.Join(vbLf, lines))(0)
    End Function

    ''' <summary>
    ''' Splits decrypted text into header blocks at blank lines.
    ''' </summary>
    Private Shared Function ParseBlocks(ByVal text As String) As List(Of Dictionary(Of String, String))
        Dim blocks As New List(Of Dictionary(Of String, String))
        Dim block As New Dictionary(Of String, String)
        For Each line As String In text.Split(ControlChars.Lf)
            line = line.TrimEnd(ControlChars.Cr)
            Dim colon As Integer = line.IndexOf(":"c)
            If colon > 0 Then
                block(line.Substring(0, colon)) = line.Substring(colon + 1).Trim()
            ElseIf line = String.Empty AndAlso block.Count > 0 Then
                blocks.Add(block)
                block = New Dictionary(Of String, String)
            End If
        Next
        If block.Count > 0 OrElse blocks.Count = 0 Then blocks.Add(block)
        Return blocks
    End Function

    ''' <summary>
    ''' Reads the encrypted block that follows the first line: it ends with a blank line, is a whole
    ''' number of 16-byte AES blocks, and the sender then waits for the answer.
    ''' </summary>
    Private Shared Function ReadEncrypted(ByVal stream As NetworkStream) As Byte()
        Dim buffer As New MemoryStream
        Dim chunk(4095) As Byte
        Do
            Dim n As Integer = stream.Read(chunk, 0, chunk.Length)
            If n = 0 Then Throw New EndOfStreamException("closed before the end of the message")
            buffer.Write(chunk, 0, n)
            Dim data() As Byte = buffer.ToArray()
            For Each ending As String In {vbCrLf & vbCrLf, vbLf & vbLf}
                Dim length As Integer = data.Length - ending.Length
                If length > 0 AndAlso length Mod 16 = 0 AndAlso Encoding.ASCII.GetString(data, length, ending.Length) = ending Then
                    Threading.Thread.Sleep(100)
                    If Not stream.DataAvailable Then Return data.Take(length).ToArray()
                End If
            Next
        Loop
    End Function

    ''' <summary>
    ''' Checks "HASH:KEYHASH.SALT" against the password: key = hash(password bytes + salt),
    ''' KEYHASH = hash(key) in hex. Returns the key, or Nothing when it does not match.
    ''' </summary>
    Private Function CheckKey(ByVal keyInfo As String) As Byte()
        Dim parts() As String = keyInfo.Split(":"c, "."c)
        If parts.Length <> 3 Then Return Nothing
        Using hash As HashAlgorithm = HashAlgorithm.Create(parts(0))
            If hash Is Nothing Then Return Nothing
            Dim key() As Byte = hash.ComputeHash(Encoding.UTF8.GetBytes(_Password).Concat(FromHex(parts(2))).ToArray())
            Dim keyHash As String = BitConverter.ToString(hash.ComputeHash(key)).Replace("-", String.Empty)
            Return If(String.Equals(keyHash, parts(1), StringComparison.OrdinalIgnoreCase), key, Nothing)
        End Using
    End Function

    ''' <summary>
    ''' AES (CBC, PKCS7) with the first 24 bytes of the key and the IV from the first line.
    ''' </summary>
    Private Shared Function Decrypt(ByVal data() As Byte, ByVal key() As Byte, ByVal ivHex As String) As String
        Using aes As Aes = Aes.Create()
            aes.Key = key.Take(24).ToArray()
            aes.IV = FromHex(ivHex)
            Using decryptor As ICryptoTransform = aes.CreateDecryptor()
                Return Encoding.UTF8.GetString(decryptor.TransformFinalBlock(data, 0, data.Length))
            End Using
        End Using
    End Function

    Private Shared Function FromHex(ByVal hex As String) As Byte()
        Return Enumerable.Range(0, hex.Length \ 2).Select(Function(i) Convert.ToByte(hex.Substring(i * 2, 2), 16)).ToArray()
    End Function

    ''' <summary>
    ''' Sends "GNTP/1.0 STATUS NONE" and the headers (Nothing ones left out), then a blank line.
    ''' </summary>
    Private Shared Sub Reply(ByVal stream As NetworkStream, ByVal status As String, ByVal ParamArray headers() As String)
        Dim text As New StringBuilder("GNTP/1.0 " & status & " NONE" & vbCrLf)
        For Each line As String In headers
            If line IsNot Nothing Then text.Append(line & vbCrLf)
        Next
        text.Append(vbCrLf)
        Dim bytes() As Byte = Encoding.UTF8.GetBytes(text.ToString())
        stream.Write(bytes, 0, bytes.Length)
    End Sub
End Class
