<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class SetupTests

    <Fact>
    Public Sub OkSavesOnlyValidSettings()
        Dim page = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "decode_map_sample.htm")
        ' The test assembly stands for a page the user chose in an earlier setup; Setup shows it again.
        My.Settings.port = 19875
        My.Settings.htmlPage = GetType(SetupTests).Assembly.Location
        Using setup As New frmSetup
            setup.Show()
            Assert.Equal(My.Settings.htmlPage, setup.inpHtmlPage.Text)

            ' Each of the three fields gets a value that Setup must refuse, so OK leaves
            ' DialogResult at None and marks every field with an error.
            setup.inpUdpPort.Text = "000080"
            setup.inpHtmlPage.Text = page & ".missing"
            setup.inpJavaScriptFunction.Text = "1abc"
            setup.cmdOk.PerformClick()
            Assert.Equal(DialogResult.None, setup.DialogResult)
            Assert.NotEqual("", setup.EP.GetError(setup.inpUdpPort))
            Assert.NotEqual("", setup.EP.GetError(setup.inpHtmlPage))
            Assert.NotEqual("", setup.EP.GetError(setup.inpJavaScriptFunction))

            ' 65535 is the highest UDP port, so a port at the upper bound must be accepted,
            ' together with a page that exists.
            setup.inpUdpPort.Text = "65535"
            setup.inpHtmlPage.Text = page
            setup.inpJavaScriptFunction.Text = "$plot_1"
            ' Checking raw data is expected to be saved as useDecoding False.
            setup.cbPassRawData.Checked = True
            setup.cmdOk.PerformClick()
            Assert.Equal(DialogResult.OK, setup.DialogResult)
            Assert.Equal("", setup.EP.GetError(setup.inpUdpPort))
        End Using
        ' These settings are read after the form is disposed, so they show what OK saved, not the
        ' text still in the fields.
        Assert.Equal(65535, My.Settings.port)
        Assert.Equal(page, My.Settings.htmlPage)
        Assert.Equal("$plot_1", My.Settings.javaScriptFunction)
        Assert.False(My.Settings.useDecoding)
    End Sub
End Class
