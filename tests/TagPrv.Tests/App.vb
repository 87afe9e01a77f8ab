Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts TagPrv once for all tests as its start does (My.Application.Run with Form1 as the main
''' form) on an STA thread of its own, with a free port and a new folder as CurDir. Form1 and the
''' dialogs are default instances of that thread, so tests reach them through Ui.
''' </summary>
Public Class App
    Public Shared Form As Form1
    Public Shared Port As Integer
    Public Shared Dir As String
    Public Shared StartPage As Response
    Private Shared ReadOnly Started As New Lazy(Of Boolean)(AddressOf Start)

    Public Sub New()
        Dim ok = Started.Value
    End Sub

    Private Shared Function Start() As Boolean
        Dir = IO.Path.Combine(IO.Path.GetTempPath(), "tagprv-" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(Dir)
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        ResetSettings()
        Clip("<b>hello</b>")
        Dim shown As New ManualResetEvent(False)
        Dim ui As New Thread(Sub()
                                 Form = My.Forms.Form1
                                 AddHandler Form.Shown, Sub() shown.Set()
                                 My.Application.Run(New String() {})
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        If Not shown.WaitOne(60000) Then Throw New TimeoutException("Form1 was not shown")
        StartPage = Fetch("/")
        Return True
    End Function

    ''' <summary>Defaults, saved, with the test port and folder.</summary>
    Public Shared Sub ResetSettings()
        My.Settings.Reset()
        My.Settings.ServPort = Port
        My.Settings.CurDir = Dir
        My.Settings.Save()
    End Sub

    ''' <summary>Writes an executable shell script.</summary>
    Public Shared Sub Script(path As String, body As String)
        IO.File.WriteAllText(path, "#!/bin/sh" & vbLf & body & vbLf)
        Process.Start("chmod", "+x """ & path & """").WaitForExit()
    End Sub

    ''' <summary>The text of a file that another process writes, once it is there.</summary>
    Public Shared Function WaitForFile(path As String) As String
        Dim until = Date.Now.AddSeconds(10)
        While Date.Now < until AndAlso Not (IO.File.Exists(path) AndAlso New IO.FileInfo(path).Length > 0)
            Thread.Sleep(50)
        End While
        Thread.Sleep(100)
        Return IO.File.ReadAllText(path).Trim()
    End Function

    Public Shared Sub Ui(action As Action)
        Form.Invoke(action)
    End Sub

    ''' <summary>Puts text on the X clipboard, as another program would.</summary>
    Public Shared Sub Clip(clipText As String)
        Dim info As New ProcessStartInfo("xclip", "-selection clipboard") With {.UseShellExecute = False, .RedirectStandardInput = True}
        Dim p = Process.Start(info)
        Dim bytes = Text.Encoding.UTF8.GetBytes(clipText)
        p.StandardInput.BaseStream.Write(bytes, 0, bytes.Length)
        p.StandardInput.Close()
        p.WaitForExit()
        ' xclip's background process takes the selection a moment later.
        Dim until = Date.Now.AddSeconds(10)
        Do
            Dim read As New ProcessStartInfo("xclip", "-o -selection clipboard") With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8}
            Dim o = Process.Start(read)
            Dim now = o.StandardOutput.ReadToEnd()
            o.WaitForExit()
            If now = clipText Then Exit Do
            Thread.Sleep(50)
        Loop While Date.Now < until
    End Sub

    ''' <summary>
    ''' Opens a dialog with open (which returns when it closes) and runs inside once the dialog is
    ''' visible, within its modal loop. Message boxes that come up meanwhile are closed; the count
    ''' is returned.
    ''' </summary>
    Public Shared Function Modal(dialog As Func(Of Form), open As Action, inside As Action) As Integer
        Dim boxes = 0
        Ui(Sub()
               Dim started = False
               Dim tick As New Windows.Forms.Timer() With {.Interval = 50}
               AddHandler tick.Tick, Sub()
                                         For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                             If f.GetType().Name.Contains("MessageBox") Then
                                                 boxes += 1
                                                 f.Close()
                                             End If
                                         Next
                                         If Not started AndAlso dialog().Visible Then
                                             started = True
                                             dialog().BeginInvoke(inside)
                                         End If
                                     End Sub
               tick.Start()
               open()
               tick.Dispose()
           End Sub)
        Return boxes
    End Function

    Public Class Response
        Public Status As String
        Public Body As Byte()
        Public Function Text(Optional codePage As Integer = 65001) As String
            Return Global.System.Text.Encoding.GetEncoding(codePage).GetString(Body)
        End Function
    End Class

    ''' <summary>GET path from the program's server, connecting from the given local address.</summary>
    Public Shared Function Fetch(path As String, Optional from As String = "127.0.0.1") As Response
        Using c As New TcpClient(New IPEndPoint(IPAddress.Parse(from), 0))
            c.ReceiveTimeout = 10000
            c.Connect(IPAddress.Loopback, Port)
            Dim req = Text.Encoding.ASCII.GetBytes("GET " & path & " HTTP/1.1" & vbCrLf & "Host: 127.0.0.1" & vbCrLf & vbCrLf)
            Dim s = c.GetStream()
            s.Write(req, 0, req.Length)
            Dim all As New IO.MemoryStream()
            s.CopyTo(all)
            Dim bytes = all.ToArray()
            Dim headEnd = Text.Encoding.ASCII.GetString(bytes).IndexOf(vbCrLf & vbCrLf)
            Return New Response With {
                .Status = Text.Encoding.ASCII.GetString(bytes, 0, Array.IndexOf(bytes, CByte(13))),
                .Body = bytes.Skip(headEnd + 4).ToArray()}
        End Using
    End Function
End Class
