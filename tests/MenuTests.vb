''' <summary>
''' The settings dialog, reconnect and exit from the menu, and the pin status.
''' </summary>
Public Class MenuTests

    ''' <summary>
    ''' The config path that the tests delete and read back; a new paramClass gives it without any
    ''' file having to exist.
    ''' </summary>
    Private ReadOnly configPath As String = New paramClass().ConfigPath

    <Fact>
    Public Sub Settings_Ok_SavesTheConfigAndReopensThePortWithThem()
        ' With no config file, Form1 starts on the defaults that the shown string below expects.
        IO.File.Delete(configPath)
        Using f As Form1 = ShowForm1(False)
            Dim shown As String = ""
            Answer(Of Dialog1)(AddressOf f.設定ToolStripMenuItem.PerformClick,
                               Sub(d)
                                   ' Records what Dialog1_Load put into the controls before the
                                   ' test changes them.
                                   shown = String.Join(",", d.ComboBoxPortName.Text, d.ComboBoxPortName.Items.Count,
                                                       d.NumericUpDownBaudRate.Value, d.ComboBoxParity.Text, d.ComboBoxHandshake.Text)
                                   d.ComboBoxPortName.Text = "COM5"
                                   d.NumericUpDownBaudRate.Value = 19200
                                   d.NumericUpDownDataBits.Value = 7
                                   d.ComboBoxParity.Text = "Even"
                                   ' Set by its text, which picks the second entry and is saved as
                                   ' StopBits.Two.
                                   d.ComboBoxStopBits.Text = "2"
                                   d.ComboBoxHandshake.Text = "None"
                                   d.CheckBoxCodeDisp.Checked = True
                                   d.OK_Button.PerformClick()
                               End Sub)
            ' The port list holds as many names as GetPortNames returns, and the default Handshake
            ' Rts shows as RTS.
            Assert.Equal("COM1," & IO.Ports.SerialPort.GetPortNames().Length & ",9600,None,RTS", shown)
            Dim p As New paramClass
            Assert.True(p.ReadParameter())
            Assert.Equal("COM5", p.PortName)
            Assert.Equal(19200, p.BaudRate)
            Assert.Equal(7, p.DataBits)
            Assert.Equal(IO.Ports.Parity.Even, p.Parity)
            Assert.Equal(IO.Ports.StopBits.Two, p.StopBits)
            Assert.Equal(IO.Ports.Handshake.None, p.Handshake)
            Assert.True(p.CodeDisp)
            ' Saving must leave no tmp.config beside the config file.
            Assert.False(IO.File.Exists(IO.Path.Combine(IO.Path.GetDirectoryName(configPath), "tmp.config")))
            ' After OK, the status line reads port:baud,databits,parity,stopbits for the new
            ' settings.
            Assert.Equal("COM5:19200,7,Even,2", f.StatusLabel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Settings_Cancel_ChangesNothing()
        IO.File.Delete(configPath)
        Using f As Form1 = ShowForm1(False)
            ' Start-up has already written the default config, so the file exists to compare
            ' against.
            Dim before As String = IO.File.ReadAllText(configPath)
            Answer(Of Dialog1)(AddressOf f.設定ToolStripMenuItem.PerformClick,
                               Sub(d)
                                   d.ComboBoxPortName.Text = "COM5"
                                   d.NumericUpDownBaudRate.Value = 19200
                                   d.Cancel_Button.PerformClick()
                               End Sub)
            Assert.Equal(before, IO.File.ReadAllText(configPath))
            ' Cancel leaves the status line on the defaults.
            Assert.Equal("COM1:9600,8,None,1", f.StatusLabel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Reconnect_ShowsThePortOutcomeAndPinStatusAgain()
        IO.File.Delete(configPath)
        Using f As Form1 = ShowForm1(False)
            ' These are cleared first so the asserts prove that reconnect wrote them again.
            f.MsgText.Text = ""
            f.StatusLabelCts.Text = ""
            f.StatusLabelDsr.Text = ""
            f.再接続ToolStripMenuItem.PerformClick()
            ' No port opens here, so reconnect reports the failure and both pins show －.
            Assert.StartsWith("ポートが無効あるいは設定に失敗：", f.MsgText.Text)
            Assert.Equal("CTS:－", f.StatusLabelCts.Text)
            Assert.Equal("DSR:－", f.StatusLabelDsr.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Exit_ClosesTheWindow()
        ' There is no Using block because Exit disposes the form itself, as the assert checks.
        Dim f As Form1 = ShowForm1(False)
        f.終了xToolStripMenuItem.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

End Class
