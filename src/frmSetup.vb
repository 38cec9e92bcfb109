' Lets the user edit four persisted settings: a UDP port, an HTML page path, a JavaScript function
' name and whether lat/lng decoding is used. On load the stored values are copied into the
' controls. OK first validates the three text fields, then writes all values to My.Settings and
' closes with OK. If any check fails, the dialog stays open and EP marks each bad field. Cancel
' closes without saving anything.
Option Explicit On
Option Infer Off

Imports System.IO
Imports System.Text.RegularExpressions

Public Class frmSetup

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Setting DialogResult closes the modal form, so a failed validation leaves the dialog
        ' open with its error marks.
        If validateSettings() Then
            saveSettings()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Dim p As String

        With dlgFile
            .Title = "Select a HTML page"
            .Filter = "(HTML files)|*.htm"
            ' p stays Nothing when the box is blank, and then the initial directory is left
            ' unchanged.
            If inpHtmlPage.Text.Trim() <> String.Empty Then p = Path.GetDirectoryName(inpHtmlPage.Text)
            If Not p Is Nothing And Directory.Exists(p) Then .InitialDirectory = p
            If File.Exists(inpHtmlPage.Text) Then
                .FileName = inpHtmlPage.Text
            Else
                .FileName = "*.htm"
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                inpHtmlPage.Text = .FileName
            End If
        End With
    End Sub

    Private Sub loadDefaultHtmlPage()

        Dim p As String = Path.GetDirectoryName(Application.ExecutablePath)
        ' GetDirectoryName omits the trailing separator except at a drive root such as "C:\", so
        ' one is added only when missing.
        If p.Substring(p.Length - 1) <> "\" Then p = p & "\"

        If File.Exists(p & "decode_map_sample.htm") Then
            inpHtmlPage.Text = p & "decode_map_sample.htm"
        Else
            inpHtmlPage.Text = String.Empty
        End If
    End Sub

    Private Sub frmSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadSettings()
        ' Until a first setup is completed (port 0), the sample page next to the program is offered
        ' in place of the stored default name; after that the stored page is kept.
        If My.Settings.port = 0 Then loadDefaultHtmlPage()
    End Sub

    Private Function validateSettings() As Boolean
        Dim port As String = inpUdpPort.Text
        Dim hasError As Boolean = False
        Dim portNumber As Integer

        ' The length limit stops long digit strings before the range test. For example, "8080"
        ' passes, while "0" and "70000" fail the range.
        If Int32.TryParse(port, portNumber) And port.Length < 6 AndAlso (portNumber > 0 And portNumber < 65536) Then
            EP.SetError(inpUdpPort, String.Empty)
        Else
            EP.SetError(inpUdpPort, "Enter an UDP-port between 1 and 65535")
            hasError = True
        End If

        If Not File.Exists(inpHtmlPage.Text) Then
            EP.SetError(inpHtmlPage, "Enter an existing HTML page")
            hasError = True
        Else
            EP.SetError(inpHtmlPage, String.Empty)
        End If

        ' Requires a letter, underscore or $ first, then letters, digits, underscores or $.
        ' IgnoreCase lets A-Z match lowercase, so "update_map" passes and "2map" fails.
        If Not Regex.IsMatch(inpJavaScriptFunction.Text, "^[$A-Z_][0-9A-Z_$]*$", RegexOptions.IgnoreCase) Then
            EP.SetError(inpJavaScriptFunction, "Enter a valid JavaScript function name")
            hasError = True
        Else
            EP.SetError(inpJavaScriptFunction, String.Empty)
        End If
        ' All three checks always run, so every invalid field is marked at once.
        Return Not (hasError)
    End Function

    Private Sub saveSettings()
        ' Parse cannot fail here because this runs only after validateSettings accepted the port.
        My.Settings.port = Int32.Parse(inpUdpPort.Text)
        My.Settings.htmlPage = inpHtmlPage.Text
        My.Settings.javaScriptFunction = inpJavaScriptFunction.Text
        My.Settings.useDecoding = cbDecodeLatLng.Checked()

        My.Settings.Save()
    End Sub

    Private Sub loadSettings()
        Me.inpUdpPort.Text = My.Settings.port
        Me.inpJavaScriptFunction.Text = My.Settings.javaScriptFunction
        Me.inpHtmlPage.Text = My.Settings.htmlPage
        ' Only the decode box's state is stored, so on load exactly one of the two boxes is set
        ' from that flag.
        If My.Settings.useDecoding Then
            cbDecodeLatLng.Checked = True
        Else
            cbPassRawData.Checked = True
        End If
    End Sub
End Class
