Imports System.IO
Imports System.Net
Imports System.Text
Imports CoreClasses
Imports Xunit

Public Class CoreClassesTests
    <Fact>
    Public Sub CompressionRoundTrip()
        Dim data() As Byte = Encoding.UTF8.GetBytes(New String("a"c, 5000) & "end")
        Dim packed() As Byte = Compression.compress(data)
        Assert.True(packed.Length < data.Length)
        Assert.Equal(data, Compression.decompress(packed))
    End Sub

    <Fact>
    Public Sub TrialExpiresAfterThirtyDays()
        Dim key As New KeyFileType With {.trialStartdate = Now.AddDays(-29)}
        Assert.False(key.Expired())
        key.trialStartdate = Now.AddDays(-31)
        Assert.True(key.Expired())
    End Sub

    <Fact>
    Public Sub ClockSetBackIsTimeTravel()
        Dim key As New KeyFileType With {.LastRunDate = Today}
        Assert.False(key.isTimeTraveler())
        key.LastRunDate = Today.AddDays(1)
        Assert.True(key.isTimeTraveler())
    End Sub

    <Fact>
    Public Sub UpdateInfoIsReadFromALocalUrl()
        Dim file As String = Path.GetTempFileName()
        IO.File.WriteAllText(file, "#--------------------" & vbLf & "version=26" & vbLf & "forced=True" & vbLf & "updateurl=http://127.0.0.1/setup.exe" & vbLf)
        Dim port As Integer = FreePort()
        Using web As New HttpListener
            web.Prefixes.Add("http://127.0.0.1:" & port & "/")
            web.Start()
            web.BeginGetContext(Sub(ar)
                                    Dim ctx = web.EndGetContext(ar)
                                    Dim body() As Byte = IO.File.ReadAllBytes(file)
                                    ctx.Response.OutputStream.Write(body, 0, body.Length)
                                    ctx.Response.Close()
                                End Sub, Nothing)
            Dim info = Update.getUpdateInfo(25, "http://127.0.0.1:" & port & "/update.txt")
            Assert.Equal(26, info.version)
            Assert.True(info.forced)
            Assert.Equal("http://127.0.0.1/setup.exe", info.updateURL)
        End Using
        Assert.Equal(-1, Update.getUpdateInfo(25, "http://127.0.0.1:" & port & "/update.txt").version)
    End Sub

    <Fact>
    Public Sub FormIsTranslatedFromAPhraseFile()
        Dim file As String = Path.GetTempFileName()
        IO.File.WriteAllText(file, "begin 2 found 2" & vbLf & """Open"" Abrir,0,0}" & vbLf & """Save"" Guardar,0,0}" & vbLf)
        Using form As New Form, tip As New ToolTip
            Dim button As New Button With {.Text = "Open"}
            form.Controls.Add(button)
            tip.SetToolTip(button, "Save")
            Dim language As New clsLanguage With {.language = file}
            language.translateLanguage(form, tip)
            Assert.Equal("Abrir", button.Text)
            Assert.Equal("Guardar", tip.GetToolTip(button))
        End Using
    End Sub

    Friend Shared Function FreePort() As Integer
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Return port
    End Function
End Class
