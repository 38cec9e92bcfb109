Imports System.Net
Imports System.Net.Sockets

Imports System.Runtime.Remoting
Imports System.Text
Imports System.Threading




Public Class frmMain


    Private ThreadReceive As Thread
    Private Delegate Sub processMessageDelegate(IP As String, text As String)

    Private udpClient As New UdpClient()

    Private Sub configureServer()
        ' The old client is closed first, because a second bind to a port it still holds would
        ' fail.
        stopReceiver()
        runReceiver()

    End Sub

    Private Sub stopReceiver()
        Try
            If receivingUdpClient IsNot Nothing Then
                receivingUdpClient.Close()
            End If
            If ThreadReceive IsNot Nothing Then
                ThreadReceive.Abort()
            End If
        Catch ex As Exception


        End Try
    End Sub
    Private Sub runReceiver()
        Try
            ' try to start
            Try
                receivingUdpClient = New UdpClient(My.Settings.port)
            Catch ex As Exception
                MsgBox("Server cannot start: " & ex.Message, MsgBoxStyle.Critical)
                ' problem - some other application must be using the port???
                Return
            End Try
            ThreadReceive = New Thread(AddressOf receiveMessages)
            ' A background thread does not keep the process alive after the form closes.
            ThreadReceive.IsBackground = True
            ThreadReceive.Start()
        Catch ex As Exception ' catch any other issue
        End Try
    End Sub

    Dim receivingUdpClient As UdpClient
    Dim RemoteIpEndPoint As New IPEndPoint(IPAddress.Any, 0)
    Private Sub receiveMessages()

        Try
            While True
                ' Receive blocks until a datagram arrives and fills RemoteIpEndPoint with the
                ' sender. Closing the client in stopReceiver makes it throw, which ends this loop.
                Dim receiveBytes As [Byte]() = receivingUdpClient.Receive(RemoteIpEndPoint)
                ' ASCII turns every byte above 127 into '?'.
                Dim returnData As String = Encoding.ASCII.GetString(receiveBytes)
                ' Controls may only be touched on the UI thread, so each message is marshalled
                ' there; Invoke waits until the handler returns before the next Receive. A message
                ' the handler fails on, e.g. while no page is loaded, does not end the receiving.
                Try
                    Me.Invoke(New processMessageDelegate(AddressOf receivedMessage), RemoteIpEndPoint.Address.ToString(), returnData)
                Catch ex As Exception
                End Try
            End While
        Catch ex As Exception
        End Try
    End Sub

    Private Sub receivedMessage(IP As String, message As String)
        lblLastReceived.Text = DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss")
        lblLastIP.Text = IP
        lblLastMessage.Text = message

        Dim latitude, longitude As Decimal
        If My.Settings.useDecoding Then
            If decodeString(message, latitude, longitude) Then showOnMap(latitude, longitude)
        Else
            showOnMap(message)
        End If
    End Sub

    Private Function decodeString(message As String, ByRef latitude As Decimal, ByRef longitude As Decimal) As Boolean
        ' decode a string given as Latitude;Longitude
        Dim splitResult() = message.Split(";")
        ' Only exactly two numeric parts count, with a dot as decimal point whatever the machine's
        ' locale, e.g. "51.5;-0.12" gives 51.5 and -0.12. Anything else returns False and nothing
        ' is plotted.
        If splitResult.Count = 2 AndAlso Decimal.TryParse(splitResult(0), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, latitude) AndAlso
            Decimal.TryParse(splitResult(1), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, longitude) Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub showOnMap(latitude As Decimal, longitude As Decimal)
        ' script passed as numeric value
        Dim args As Object() = {latitude, longitude}
        WebBrowser1.Document.InvokeScript(My.Settings.javaScriptFunction, args)

    End Sub

    Private Sub showOnMap(location As String)
        ' script passed as a string value
        Dim args As Object() = {location}
        WebBrowser1.Document.InvokeScript(My.Settings.javaScriptFunction, args)

    End Sub

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblLastReceived.Text = String.Empty
        lblLastMessage.Text = String.Empty
        lblLastIP.Text = String.Empty
        ' check if a setting has been set
        If My.Settings.port = 0 Then
            ' not setup, show the setup
            Dim setup As New frmSetup
            ' If setup is cancelled, no receiver is started and the port stays 0.
            If setup.ShowDialog() = Windows.Forms.DialogResult.OK Then
                readSettings()
            Else
                MsgBox("You need to complete the setup before you can use this application",
                       MsgBoxStyle.Information,
                       "Setup completed")
            End If
        Else
            readSettings()
        End If

    End Sub


    Private Sub readSettings()
        Dim file = My.Settings.htmlPage

        'Check the file exists
        If System.IO.File.Exists(file) Then
            'Load the file in the browser.
            WebBrowser1.Navigate(file)
        End If

        ' lets try and decode the port
        If My.Settings.port > 0 And My.Settings.port < 65536 Then
            lblPort.Text = String.Format("UDP: {0}", My.Settings.port)
            lblEnabled.Text = "Running"
            configureServer()
        Else
            lblPort.Text = "???"
            lblEnabled.Text = "Stopped"

        End If
    End Sub

    Private Sub cmdButton_Click(sender As Object, e As EventArgs)
        showOnMap(2, 3)
    End Sub

    Private Sub mnuQuit_Click(sender As Object, e As EventArgs) Handles mnuQuit.Click
        Application.Exit()
    End Sub

    Private Sub mnuSetup_Click(sender As Object, e As EventArgs) Handles mnuSetup.Click
        Dim setup As New frmSetup
        Dim oldPort = My.Settings.port
        Dim oldFile = My.Settings.htmlPage

        ' The receiver and page reload only when the port or page changed. The script function and
        ' decoding flag are read on every message, so they apply at once.
        If setup.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso
            (oldPort <> My.Settings.port Or
            oldFile <> My.Settings.htmlPage) Then
            readSettings()
        End If
    End Sub
End Class
