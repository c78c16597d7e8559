<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helpers: a HOME of the tests' own with a Desktop folder, a shown Form1 whose start-up
''' question is answered, and a frame as the analyzer sends it.
''' </summary>
Friend Module Ui

    Public ReadOnly Desktop As String

    ''' <summary>
    ''' Mono reads HOME only once, when the process starts, but XDG_DESKTOP_DIR at every call, so the
    ''' desktop is pointed at the Desktop folder of the tests' own HOME through that.
    ''' </summary>
    Sub New()
        Dim home As String = IO.Path.Combine(IO.Path.GetTempPath(), "FishAnalyzerToCsv.Tests." & Process.GetCurrentProcess().Id)
        Desktop = IO.Path.Combine(home, "Desktop")
        IO.Directory.CreateDirectory(Desktop)
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Desktop)
    End Sub

    ''' <summary>
    ''' Runs open, and answers the first T that it opens, from a timer, while its modal loop runs.
    ''' </summary>
    Sub Answer(Of T As Form)(ByVal open As Action, ByVal reply As Action(Of T))
        Dim answered As Boolean = False
        Dim tick As New Timer With {.Interval = 50}
        AddHandler tick.Tick, Sub()
                                  Dim d As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                  If d Is Nothing OrElse answered Then Return
                                  answered = True
                                  tick.Stop()
                                  reply(d)
                              End Sub
        tick.Start()
        open()
        Dim limit As Date = Now.AddSeconds(30)
        Do Until answered
            If Now > limit Then Throw New TimeoutException(GetType(T).Name & " did not open")
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        tick.Dispose()
    End Sub

    ''' <summary>
    ''' Shows a new Form1 and answers the Dialog2 that Form1_Shown opens with OK or Cancel.
    ''' </summary>
    Function ShowForm1(ByVal csvOut As Boolean) As Form1
        Dim f As New Form1
        Answer(Of Dialog2)(AddressOf f.Show, Sub(d) Call If(csvOut, d.OK_Button, d.Cancel_Button).PerformClick())
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Writes the config file beside the exe with the display flags set as given.
    ''' </summary>
    Sub WriteConfig(ByVal spaseDisp As Boolean, ByVal codeDisp As Boolean, ByVal allCodeDisp As Boolean)
        Dim p As New paramClass With {.SpaseDisp = spaseDisp, .CodeDisp = codeDisp, .AllCodeDisp = allCodeDisp}
        IO.File.Delete(p.ConfigPath)
        Assert.True(p.WriteParameter())
    End Sub

    ''' <summary>
    ''' SOH, SOH, block header, STX, text, ETX, BCC (XOR of the header through ETX), CR.
    ''' </summary>
    Function Frame(ByVal text As String) As String
        Dim body As String = "0100" & Form1.STX & text & Form1.ETX
        Dim bcc As Integer = 0
        For Each c As Char In body
            bcc = bcc Xor AscW(c)
        Next
        Return Form1.SOH & Form1.SOH & body & ChrW(bcc) & Form1.CR
    End Function

End Module
