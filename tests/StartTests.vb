''' <summary>
''' The start, the CSV question and button, and paramClass's rules.
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' The same config path that Form1 reads and writes; a new paramClass supplies it.
    ''' </summary>
    Private ReadOnly configPath As String = New paramClass().ConfigPath

    ''' <summary>
    ''' Returns each param as key=value in file order, so a test can compare the whole written set
    ''' at once.
    ''' </summary>
    Private Function Params() As String()
        Dim doc As New Xml.XmlDocument
        doc.Load(configPath)
        Return doc.SelectNodes("configuration/serialSettings/param").Cast(Of Xml.XmlElement)() _
            .Select(Function(p) p.GetAttribute("key") & "=" & p.GetAttribute("value")).ToArray()
    End Function

    <Fact>
    Public Sub Start_WritesDefaultConfigAndShowsThePortLineAndItsError()
        ' With no config file, start-up writes the defaults and then uses them.
        IO.File.Delete(configPath)
        Using f As Form1 = ShowForm1(False)
            ' The file key is SpaceDisp while the property is SpaseDisp. Interval is written too,
            ' although Dialog1 has no control for it.
            Assert.Equal({"PortName=COM1", "BaudRate=9600", "DataBits=8", "Parity=None", "StopBits=1", "Handshake=Rts",
                          "DtrEnable=True", "RtsEnable=True", "SpaceDisp=False", "CodeDisp=False", "AllCodeDisp=False",
                          "Interval=200"}, Params())
            Assert.Equal("COM1:9600,8,None,1", f.StatusLabel.Text)
            ' Opening COM1 is expected to fail here, so start-up shows the error after the fixed
            ' prefix.
            Assert.StartsWith("ポートが無効あるいは設定に失敗：", f.MsgText.Text)
        End Using
    End Sub

    <Fact>
    Public Sub StartupQuestion_OkTurnsCsvOn_CancelLeavesItOff_ButtonToggles()
        ' Cancel on the start-up question leaves CSV output off.
        Using f As Form1 = ShowForm1(False)
            Assert.Equal("CSV出力:OFF", f.ButtonCSV.Text)
        End Using
        Using f As Form1 = ShowForm1(True)
            Assert.Equal("CSV出力:ON", f.ButtonCSV.Text)
            Assert.Equal("ディスクトップに CSV ファイルを出力します", f.MsgText.Text)
            ' Each click flips the flag and replaces both the button text and the message.
            f.ButtonCSV.PerformClick()
            Assert.Equal("CSV出力:OFF", f.ButtonCSV.Text)
            Assert.Equal("ファイル出力を行いません", f.MsgText.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReadParameter_ReadsTheFile_KeepsDefaultsForMissingKeys_AndParsesLoosely()
        ' Values parse without regard to case, as with EVEN and FALSE. yes counts as true, and xon
        ' ends up as Handshake.None.
        IO.File.WriteAllText(configPath, "<configuration><serialSettings>" &
            "<param key=""PortName"" value=""COM7"" /><param key=""Parity"" value=""EVEN"" />" &
            "<param key=""StopBits"" value=""2"" /><param key=""Handshake"" value=""xon"" />" &
            "<param key=""RtsEnable"" value=""FALSE"" /><param key=""CodeDisp"" value=""yes"" />" &
            "</serialSettings></configuration>")
        Dim p As New paramClass
        Assert.True(p.ReadParameter())
        Assert.Equal("COM7", p.PortName)
        Assert.Equal(IO.Ports.Parity.Even, p.Parity)
        Assert.Equal(IO.Ports.StopBits.Two, p.StopBits)
        Assert.Equal(IO.Ports.Handshake.None, p.Handshake)
        Assert.False(p.RtsEnable)
        Assert.True(p.CodeDisp)
        ' Keys the file lacks keep the defaults that a new paramClass starts with.
        Assert.Equal(9600, p.BaudRate)
        Assert.False(p.AllCodeDisp)
    End Sub

    <Fact>
    Public Sub ReadParameter_FileThatIsNotXml_GivesFalseWithErrMessage()
        ' A file that is not XML makes ReadParameter return False with errMessage set, and the
        ' defaults are kept.
        IO.File.WriteAllText(configPath, "PortName=COM7")
        Dim p As New paramClass
        Assert.False(p.ReadParameter())
        Assert.NotEqual("", p.errMessage)
        Assert.Equal("COM1", p.PortName)
    End Sub

    <Fact>
    Public Sub WriteParameter_RewritesEveryKey_AndLeavesNoTmpConfig()
        ' The file holds only BaudRate. Writing must still emit all 12 keys, keeping 4800 and the
        ' new port name.
        IO.File.WriteAllText(configPath, "<configuration><serialSettings><param key=""BaudRate"" value=""4800"" /></serialSettings></configuration>")
        Dim p As New paramClass
        Assert.True(p.ReadParameter())
        p.PortName = "COM3"
        Assert.True(p.WriteParameter())
        Assert.Equal(12, Params().Length)
        Assert.Contains("PortName=COM3", Params())
        Assert.Contains("BaudRate=4800", Params())
        ' Rewriting the file leaves no tmp.config behind.
        Assert.False(IO.File.Exists(IO.Path.Combine(IO.Path.GetDirectoryName(configPath), "tmp.config")))
    End Sub

End Class
