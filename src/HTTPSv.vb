Imports System.IO
Imports System.Net.Sockets
Imports System.Text.RegularExpressions

Public Class HTTPSv

    Public SendData As String
    Public ReqHead As String
    Public IndexStr As String
    ''' <summary>
    ''' Shared across all instances, so every connection thread serves the same art text on the
    ''' index page.
    ''' </summary>
    Public Shared ArtData As String

    Private Client As TcpClient
    Public Sub New(ByVal AcceptedClient As TcpClient)
        Client = AcceptedClient
        ' Each accepted connection gets its own thread, which runs HTTPSend and is responsible for
        ' closing the client.
        Dim th As New System.Threading.Thread(AddressOf Me.HTTPSend)
        th.Start()
    End Sub

    Sub HTTPSend()


        'Stream を取得する
        Dim ns As NetworkStream = Client.GetStream()
        '要求を受信する
        Dim resBody() As Byte
        Dim contentType As String
        Try
            ' VB array bounds are inclusive, so this holds 1025 bytes; only one Read is made, so
            ' the request line must arrive in that first chunk.
            Dim reqBytes(1024) As Byte
            Dim reqSize As Integer = ns.Read(reqBytes, 0, reqBytes.Length)
            ReqHead = System.Text.Encoding.GetEncoding(932).GetString(reqBytes, 0, reqSize)
        Catch e As IOException
            Client.Close()
            Return
        End Try

        ' Captures everything between GET and HTTP lazily, e.g. "GET /a.txt HTTP/1.1" gives "
        ' /a.txt ", trimmed to "/a.txt". A non-GET request yields an empty path, which later ends
        ' in 404 because no file exists at the bare base path.
        Dim reReq As New Regex("^GET(?<url>.*?)HTTP")
        Dim reqMatch = reReq.Match(ReqHead)

        '取得するファイルのパスを取得
        Dim reqPath = reqMatch.Groups("url").Value.Trim()
        Dim Status = "200 OK"
        ' A zero-byte read means the peer sent nothing, so the connection is dropped without a
        ' response.
        If ReqHead.Length = 0 Then
            Client.Close()
            Return
        End If

        If reqPath <> "/" Then
            Dim fileName As String = My.Settings.CurDir & reqPath.Replace("/"c, "\"c) 'パス区切りを置換 
            ' Unescaping happens after concatenation, so IsUnderBase checks the decoded path,
            ' where sequences like "%2e%2e" have already become "..".
            fileName = System.Uri.UnescapeDataString(fileName) 'エスケープ解除
            If IsUnderBase(My.Settings.CurDir, fileName) AndAlso System.IO.File.Exists(fileName) Then

                contentType = "application/octet-stream"
                ' The MIME type comes from the Windows registry key for the extension's "Content
                ' Type" value, falling back to octet-stream when the key or value is absent.
                Dim regSubKey As Microsoft.Win32.RegistryKey = _
                    Microsoft.Win32.Registry.ClassesRoot.OpenSubKey( _
                        System.IO.Path.GetExtension(fileName))
                If regSubKey IsNot Nothing Then
                    Dim obj As Object = regSubKey.GetValue("Content Type")
                    If obj IsNot Nothing Then
                        contentType = CStr(obj)
                    End If
                End If
                Dim appPathInvlChars() As Char = System.IO.Path.GetInvalidFileNameChars()
                Dim appFileName As String = System.IO.Path.GetFileName(fileName)
                ' Only the file-name part is checked; if it holds any invalid file-name character,
                ' the response is a plain-text 404.
                If (appFileName.IndexOfAny(appPathInvlChars)) < 0 Then
                    Try
                        resBody = IO.File.ReadAllBytes(fileName)
                    Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                        Status = "500 Internal Server Error"
                        resBody = System.Text.Encoding.UTF8.GetBytes("Internal Server Error")
                    End Try
                Else
                    Status = "404 Not Found"
                    resBody = System.Text.Encoding.UTF8.GetBytes("Not Found")
                End If
            Else
                Status = "404 Not Found"
                resBody = System.Text.Encoding.UTF8.GetBytes("<html><head><title>Error: HTTP 404 Not Found.</title></head><body><h1>HTTP 404 Not Found.</h1><hr><i>" & System.Net.WebUtility.HtmlEncode(reqPath) & "</i> はこのサーバー内に存在しませんでした。</body></html>")
                contentType = "text/html"
            End If
        Else


            'index
            contentType = "text/html"
            Dim CharSet As String = "UTF-8"

            '先にインデックスをレンダリングして、文字エンコーディングを決定する
            Dim re As Regex
            Dim charsetMatch As Match

            ' Given `charset="Shift_JIS">`, the lazy group stops before the closing quote and
            ' captures "Shift_JIS", which becomes "SHIFT_JIS". Prefixing "" makes a Nothing
            ' ArtData an empty string; no match then gives an empty group and falls to Case Else.
            re = New Regex("charset\=""?(?<CharSet>[a-z|A-Z|0-9].*?)[""|>]", RegexOptions.IgnoreCase)
            charsetMatch = re.Match("" & ArtData)
            CharSet = charsetMatch.Groups("CharSet").ToString().ToUpper()

            Select Case CharSet
                Case "EUC-JP"
                    IndexStr = HTMLRend(My.Settings.HTMLHead, My.Settings.CSSAddr, ArtData, CharSet)
                    resBody = System.Text.Encoding.GetEncoding(51932).GetBytes(IndexStr)
                Case "SHIFT_JIS"
                    IndexStr = HTMLRend(My.Settings.HTMLHead, My.Settings.CSSAddr, ArtData, CharSet)
                    resBody = System.Text.Encoding.GetEncoding(932).GetBytes(IndexStr)
                Case "UTF-8"
                    IndexStr = HTMLRend(My.Settings.HTMLHead, My.Settings.CSSAddr, ArtData, CharSet)
                    resBody = System.Text.Encoding.UTF8.GetBytes(IndexStr)
                Case "ISO-2022-JP"
                    IndexStr = HTMLRend(My.Settings.HTMLHead, My.Settings.CSSAddr, ArtData, CharSet)
                    resBody = System.Text.Encoding.GetEncoding(50220).GetBytes(IndexStr)
                Case Else
                    'エンコード指定がない場合はUTF-8扱いとする
                    CharSet = "UTF-8"
                    IndexStr = HTMLRend(My.Settings.HTMLHead, My.Settings.CSSAddr, ArtData, CharSet)
                    resBody = System.Text.Encoding.UTF8.GetBytes(IndexStr)
            End Select

        End If

        Dim ipstr As String = Client.Client.RemoteEndPoint.ToString
        ipstr = Mid(ipstr, 1, ipstr.IndexOf(":"c))

        'IP制限の確認
        Select Case My.Settings.ChkIP
            Case 0
                '制限なし
            Case 1
                'プライベートIPアドレスを許可
                If ipstr.StartsWith(My.Settings.AccIP) = False And ipstr.StartsWith("127.0.0.1") = False Then
                    Status = "403 Forbidden"
                    resBody = System.Text.Encoding.UTF8.GetBytes("Access Denied to " & ipstr)
                End If
            Case 2
                'ローカルホストのみ許可
                If ipstr.StartsWith("127.0.0.1") = False Then
                    Status = "403 Forbidden"
                    resBody = System.Text.Encoding.UTF8.GetBytes("Access Denied to " & ipstr)
                End If
        End Select

        ' No Content-Length is sent; "Connection: close" and closing the socket mark the end of
        ' the body.
        SendData = "HTTP/1.1 " & Status & vbCrLf & _
                   "Date: " & DateTime.UtcNow.ToString("r") & vbCrLf & _
                   "Server: " & Form1.SoftName & " " & Form1.SoftVer & vbCrLf & _
                   "Connection: close" & vbCrLf & _
                   "Content-Type: " & contentType & ";" & vbCrLf & vbCrLf

        Dim resHeadBytes() As Byte = System.Text.Encoding.UTF8.GetBytes(SendData)

        'レスポンスを送信する
        Try
            ns.Flush()
            ns.Write(resHeadBytes, 0, resHeadBytes.Length)
            ns.Write(resBody, 0, resBody.Length)
            ns.Flush()
        Catch e As IOException
            Client.Close()
            Return
        End Try

        '閉じる
        ns.Close()
        Client.Close()

    End Sub

    ''' <summary>
    ''' GetFullPath collapses ".." segments, so with base C:\site, "C:\site\..\secret.txt" becomes
    ''' "C:\secret.txt", which fails the prefix test. The trailing separator stops "C:\sitex\..."
    ''' from matching "C:\site". Any exception, such as a malformed path, returns False.
    ''' </summary>
    Private Shared Function IsUnderBase(ByVal baseDir As String, ByVal target As String) As Boolean
        Try
            Dim root As String = System.IO.Path.GetFullPath(baseDir & "\")
            If Not root.EndsWith(Path.DirectorySeparatorChar) Then
                root &= Path.DirectorySeparatorChar
            End If
            Dim full As String = System.IO.Path.GetFullPath(target)
            Return full.StartsWith(root, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Function HTMLRend(ByVal HTML As String, ByVal CSS As String, ByVal ArtData As String, ByVal CharSet As String) As String
        If ArtData = "" Then
            ArtData = My.Settings.ClipBlank
        End If
        ' The template comes from the HTMLHead setting. @ArtText@ is substituted last, so
        ' placeholder text appearing inside the art data is left as is.
        Dim Buf As String = My.Settings.HTMLHead
        Buf = Buf.Replace("@CSS@", CSS)
        Buf = Buf.Replace("@Char@", CharSet)
        Buf = Buf.Replace("@ArtText@", ArtData)
        Return Buf
    End Function
End Class
