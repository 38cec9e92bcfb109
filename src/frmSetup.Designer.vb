<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetup))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.inpUdpPort = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.inpHtmlPage = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.inpJavaScriptFunction = New System.Windows.Forms.TextBox()
        Me.cbPassRawData = New System.Windows.Forms.RadioButton()
        Me.cbDecodeLatLng = New System.Windows.Forms.RadioButton()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdBrowse = New System.Windows.Forms.Button()
        Me.EP = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.dlgFile = New System.Windows.Forms.OpenFileDialog()
        CType(Me.EP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "UDP Receiver Port:"
        '
        'inpUdpPort
        '
        Me.inpUdpPort.Location = New System.Drawing.Point(150, 31)
        Me.inpUdpPort.Name = "inpUdpPort"
        Me.inpUdpPort.Size = New System.Drawing.Size(118, 20)
        Me.inpUdpPort.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(24, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "HTML Page:"
        '
        'inpHtmlPage
        '
        Me.inpHtmlPage.Location = New System.Drawing.Point(150, 72)
        Me.inpHtmlPage.Name = "inpHtmlPage"
        Me.inpHtmlPage.Size = New System.Drawing.Size(322, 20)
        Me.inpHtmlPage.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(24, 141)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "call JavaScript function:"
        '
        'inpJavaScriptFunction
        '
        Me.inpJavaScriptFunction.Location = New System.Drawing.Point(150, 138)
        Me.inpJavaScriptFunction.Name = "inpJavaScriptFunction"
        Me.inpJavaScriptFunction.Size = New System.Drawing.Size(231, 20)
        Me.inpJavaScriptFunction.TabIndex = 5
        '
        'cbPassRawData
        '
        Me.cbPassRawData.AutoSize = True
        Me.cbPassRawData.Location = New System.Drawing.Point(44, 186)
        Me.cbPassRawData.Name = "cbPassRawData"
        Me.cbPassRawData.Size = New System.Drawing.Size(142, 17)
        Me.cbPassRawData.TabIndex = 6
        Me.cbPassRawData.TabStop = True
        Me.cbPassRawData.Text = "Pass UDP data as String"
        Me.cbPassRawData.UseVisualStyleBackColor = True
        '
        'cbDecodeLatLng
        '
        Me.cbDecodeLatLng.AutoSize = True
        Me.cbDecodeLatLng.Location = New System.Drawing.Point(44, 218)
        Me.cbDecodeLatLng.Name = "cbDecodeLatLng"
        Me.cbDecodeLatLng.Size = New System.Drawing.Size(217, 17)
        Me.cbDecodeLatLng.TabIndex = 7
        Me.cbDecodeLatLng.TabStop = True
        Me.cbDecodeLatLng.Text = "Pass decoded Latitude && Longitude data"
        Me.cbDecodeLatLng.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(455, 294)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(101, 30)
        Me.cmdOk.TabIndex = 8
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(348, 294)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(101, 30)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Location = New System.Drawing.Point(488, 72)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(68, 19)
        Me.cmdBrowse.TabIndex = 10
        Me.cmdBrowse.Text = "Browse"
        Me.cmdBrowse.UseVisualStyleBackColor = True
        '
        'EP
        '
        Me.EP.ContainerControl = Me
        '
        'dlgFile
        '
        Me.dlgFile.FileName = "OpenFileDialog1"
        '
        'frmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(582, 345)
        Me.Controls.Add(Me.cmdBrowse)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cbDecodeLatLng)
        Me.Controls.Add(Me.cbPassRawData)
        Me.Controls.Add(Me.inpJavaScriptFunction)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.inpHtmlPage)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.inpUdpPort)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSetup"
        Me.Text = "Setup"
        CType(Me.EP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents inpUdpPort As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents inpHtmlPage As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents inpJavaScriptFunction As System.Windows.Forms.TextBox
    Friend WithEvents cbPassRawData As System.Windows.Forms.RadioButton
    Friend WithEvents cbDecodeLatLng As System.Windows.Forms.RadioButton
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents EP As System.Windows.Forms.ErrorProvider
    Friend WithEvents dlgFile As System.Windows.Forms.OpenFileDialog
End Class
