' The main form as the program runs it, with the stand-in browser engine (MONO_BROWSER_ENGINE=webkit)
' writing each script that reaches the page to standard output.
Public Class ReceiveTests
    Implements IDisposable

    ' A closed form keeps its receiver, so each test listens on ports of its own.
    Private Shared nextPort As Integer = 19876
    Private ReadOnly port As Integer = Threading.Interlocked.Add(nextPort, 2)
    Private ReadOnly scripts As New IO.StringWriter()
    Private ReadOnly standardOutput As IO.TextWriter = System.Console.Out
    Private ReadOnly form As New frmMain

    Public Sub New()
        My.Settings.port = port
        My.Settings.htmlPage = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "decode_map_sample.htm")
        My.Settings.javaScriptFunction = "showLocation"
        My.Settings.useDecoding = True
        System.Console.SetOut(scripts)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
        System.Console.SetOut(standardOutput)
    End Sub

    ' Sends a datagram to the port on loopback and lets the form work until it shows the message.
    Private Sub Send(message As String, toPort As Integer)
        Using client As New UdpClient()
            client.Send(Text.Encoding.ASCII.GetBytes(message), message.Length, "127.0.0.1", toPort)
        End Using
        Dim timeout = Date.Now.AddSeconds(10)
        While form.lblLastMessage.Text <> message AndAlso Date.Now < timeout
            Application.DoEvents()
        End While
        Assert.Equal(message, form.lblLastMessage.Text)
        Assert.Equal("127.0.0.1", form.lblLastIP.Text)
    End Sub

    <Fact>
    Public Sub EveryDatagramReachesThePage()
        ' On a machine whose decimal separator is a comma, too, the dot is the decimal point.
        Dim machineCulture = Threading.Thread.CurrentThread.CurrentCulture
        Dim commaCulture As New Globalization.CultureInfo("fr-FR")
        Threading.Thread.CurrentThread.CurrentCulture = commaCulture
        Try
            form.Show()
            Assert.Equal("UDP: " & port, form.lblPort.Text)
            Assert.Equal("Running", form.lblEnabled.Text)

            Send("51.5;-0.12", port)
            Send("48.85;2.35", port)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = machineCulture
        End Try
        ' Mono's WebBrowser writes the numbers into the script in the machine's format.
        Assert.Contains(String.Format(commaCulture, "showLocation({0},{1})", 51.5D, -0.12D), scripts.ToString())
        Assert.Contains(String.Format(commaCulture, "showLocation({0},{1})", 48.85D, 2.35D), scripts.ToString())
    End Sub

    <Fact>
    Public Sub AMessageThePageCannotTakeDoesNotStopTheReceiver()
        My.Settings.htmlPage = String.Empty
        form.Show()
        Send("51.5;-0.12", port)
        Send("48.85;2.35", port)
        Assert.Equal("Running", form.lblEnabled.Text)
    End Sub

    <Fact>
    Public Sub DecodingPassesOnlyTwoNumbersAndRawModePassesTheString()
        form.Show()
        Send("51.5;-0.12;7", port)
        Send("north;west", port)
        Assert.DoesNotContain("showLocation", scripts.ToString())

        My.Settings.useDecoding = False
        Send("51.5;-0.12", port)
        Assert.Contains("showLocation(""51.5;-0.12"")", scripts.ToString())
    End Sub

    <Fact>
    Public Sub SetupWithANewPortMovesTheReceiver()
        form.Show()
        ' Answers the modal Setup dialog once it is open.
        Dim answer As New Timer With {.Interval = 100}
        AddHandler answer.Tick,
            Sub()
                For Each open As Form In Application.OpenForms
                    Dim setup = TryCast(open, frmSetup)
                    If setup IsNot Nothing Then
                        answer.Stop()
                        setup.inpUdpPort.Text = CStr(port + 1)
                        setup.inpHtmlPage.Text = My.Settings.htmlPage
                        setup.cmdOk.PerformClick()
                        If setup.DialogResult <> DialogResult.OK Then setup.Close()
                        Return
                    End If
                Next
            End Sub
        answer.Start()
        form.mnuSetup.PerformClick()

        Assert.Equal("UDP: " & (port + 1), form.lblPort.Text)
        Send("48.85;2.35", port + 1)
        Assert.Contains("showLocation(48.85,2.35)", scripts.ToString())
    End Sub
End Class
