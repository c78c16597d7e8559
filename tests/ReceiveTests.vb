''' <summary>
''' Receiving, showing and writing a measurement through DP6100受信, the frame check and RecGet.
''' </summary>
Public Class ReceiveTests

    Private Const Measurement As String = "NO0001,CD02,BP12.5,FI85,SF1,OQ2"
    ''' <summary>
    ''' Desktop is the tests' own folder from Ui, and CSV output lands there.
    ''' </summary>
    Private ReadOnly dataCsv As String = IO.Path.Combine(Desktop, "FishAnalyzerData.csv")
    Private ReadOnly impCsv As String = IO.Path.Combine(Desktop, "FishAnalyzerImp.csv")

    <Fact>
    Public Sub Receive_JoinsAFrameHandedOverInTwoParts()
        WriteConfig(False, False, False)
        Using f As Form1 = ShowForm1(False)
            ' Ui.Frame is qualified because the local variable named frame hides it.
            Dim frame As String = Ui.Frame(Measurement)
            ' The first twelve characters are SOH, SOH, the header, STX and five characters of the
            ' text. With no ETX yet, the form waits in ETX待 and fills nothing.
            f.DP6100受信(frame.Substring(0, 12))
            Assert.Equal("ETX待", f.RcvModeText.Text)
            Assert.Equal("", f.TextBoxNO.Text)
            f.DP6100受信(frame.Substring(12))
            Assert.Equal("", f.RcvModeText.Text)
            ' The echo starts at the header, names STX, ETX and CR, and shows the BCC byte as the
            ' printable character it happens to be.
            Assert.Equal("受信: 0100<STX>" & Measurement & "<ETX>)<CR>", f.MsgText.Text)
            Assert.Equal("0001", f.TextBoxNO.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Each row sets one way of showing codes. SpaseDisp names the space &lt;SP&gt; among the named
    ''' codes, CodeDisp shows codes and the space in hex, and AllCodeDisp shows every character in
    ''' hex.
    ''' </summary>
    <Theory>
    <InlineData(True, False, False, "受信: 0100<STX>NO<SP>1<ETX><DLE><CR>")>
    <InlineData(True, True, False, "受信: 0100<02>NO<20>1<03><10><0D>")>
    <InlineData(False, False, True, "受信: <30><31><30><30><02><4E><4F><20><31><03><10><0D>")>
    Public Sub Receive_ShowsControlCodesAsTheDisplayFlagsSay(ByVal spaseDisp As Boolean, ByVal codeDisp As Boolean, ByVal allCodeDisp As Boolean, ByVal shown As String)
        WriteConfig(spaseDisp, codeDisp, allCodeDisp)
        Using f As Form1 = ShowForm1(False)
            f.DP6100受信(Frame("NO 1"))
            Assert.Equal(shown, f.MsgText.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Show_FillsEveryFieldFromTheFrame()
        WriteConfig(False, False, False)
        Using f As Form1 = ShowForm1(False)
            f.DP6100受信(Frame(Measurement))
            ' CD02 gives the fish name, SF1 shows as S and OQ2 shows as its word. Date and time
            ' come from the clock at receipt, so only the shape of the time is checked.
            Assert.Equal({"0001", "02", "マアジ", "12.5", "85", "S", "硬直", "％以上", Date.Today.ToString("yyyy/MM/dd")},
                         {f.TextBoxNO.Text, f.TextBoxCD.Text, f.TextBoxNM.Text, f.TextBoxBP.Text, f.TextBoxFI.Text,
                          f.TextBoxSF.Text, f.TextBoxOQ.Text, f.LabelFatUnit.Text, f.TextBoxDate.Text})
            Assert.Matches("^\d\d:\d\d:\d\d$", f.TextBoxTime.Text)

            ' The unknown CD69 gives no name, SF9 shows as -, and the missing FI leaves its box
            ' empty.
            f.DP6100受信(Frame("NO0002,CD69,BP4,SF9,OQ1,OF3,ZE120,ZI80"))
            Assert.Equal({"", "-", vbCrLf & "熟成" & vbCrLf & "(調理向き)", "％以下", "", "120", "80"},
                         {f.TextBoxNM.Text, f.TextBoxSF.Text, f.TextBoxOQ.Text, f.LabelFatUnit.Text, f.TextBoxFI.Text,
                          f.TextBoxZE.Text, f.TextBoxZI.Text})

            ' Frames whose BCC is a digit ("8") or "." : the last field must stop at ETX.
            f.DP6100受信(Frame("NO0006,CD03,OF2"))
            ' OF2 on its own fills the OQ box with its three-line text.
            Assert.Equal(vbCrLf & "鮮魚" & vbCrLf & "(一般鮮度)", f.TextBoxOQ.Text)
            f.DP6100受信(Frame("NO0010,CD05"))
            Assert.Equal("マサバ24h", f.TextBoxNM.Text)

            ' A CD that is not numeric shows as it came, with no fish name.
            f.DP6100受信(Frame("NO0011,CD2A1"))
            Assert.Equal({"0011", "2A1", ""}, {f.TextBoxNO.Text, f.TextBoxCD.Text, f.TextBoxNM.Text})
        End Using
    End Sub

    <Fact>
    Public Sub Csv_AppendsARowToTheFileForItsKind_InShiftJis_HeaderOnce()
        WriteConfig(False, False, False)
        ' Both files are removed so the test can check that the header is written only once.
        IO.File.Delete(dataCsv)
        IO.File.Delete(impCsv)
        Using f As Form1 = ShowForm1(False)
            f.DP6100受信(Frame(Measurement))
        End Using
        ' With CSV output off, no file is written.
        Assert.False(IO.File.Exists(dataCsv))

        Dim rows As New List(Of String)
        Using f As Form1 = ShowForm1(True)
            ' The last frame holds only Z fields, so it goes to the impedance file; the other
            ' three go to the data file.
            For Each text As String In {Measurement, "NO0006,CD03,OF2", "NO0010,CD05", "NO0003,ZE120,ZF110,ZG100,ZH90,ZI80"}
                f.DP6100受信(Frame(text))
                ' Number, date and time are read back from the form, because the time is taken
                ' from the clock at receipt.
                rows.Add(f.TextBoxNO.Text & "," & f.TextBoxDate.Text & "," & f.TextBoxTime.Text & ",")
            Next
            ' The message names the file that the last frame was written to.
            Assert.Equal("デスクトップに FishAnalyzerImp.csv を出力しました", f.MsgText.Text)
        End Using
        Dim sjis As Text.Encoding = Text.Encoding.GetEncoding("Shift-JIS")
        ' Data rows hold the raw codes: SF1 and OQ2 appear as 1 and 2, FI 85 goes under 鮮度指数, and
        ' OF2 goes under Type.S 鮮度. Every row ends with a comma.
        Assert.Equal({"測定番号,日付,時刻,魚種番号,魚種名,脂肪率(%),インピーダンス(Ω),DFA鮮度,鮮度指数,身質,Type.S 鮮度,",
                      rows(0) & "02,マアジ,12.5,,1,85,2,,",
                      rows(1) & "03,マアジ24h,,,,,,2,",
                      rows(2) & "05,マサバ24h,,,,,,,"}, IO.File.ReadAllLines(dataCsv, sjis))
        ' ZE to ZI fill the 2 kHz to 100 kHz columns in order.
        Assert.Equal({"測定番号,日付,時刻,2kHz(Ω),5kHz(Ω),20kHz(Ω),50kHz(Ω),100kHz(Ω),",
                      rows(3) & "120,110,100,90,80,"}, IO.File.ReadAllLines(impCsv, sjis))
    End Sub

    <Fact>
    Public Sub FrameCheck_GivesZeroForAWholeFrame_ElseTheFirstCheckThatFailed()
        Using f As New Form1
            Dim frame As String = Ui.Frame("NO0001,CD02")
            ' 0 means every check passed.
            Assert.Equal(0, f.受信文字列検査(frame))
            ' Where the frame is broken (from its end when not above 0), with what, and the check that fails.
            For Each c In {(1, "X", 1), (3, "A", 2), (4, "A", 3), (6, vbTab, 5), (7, "X", 6), (-2, "X", 7), (-1, "X", 8), (0, "X", 9)}
                Dim broken As Char() = frame.ToCharArray()
                ' A position above 0 counts from the start. 0, -1 and -2 count back to CR, BCC and
                ' ETX. For example, -1 on a frame of length L sets index L-2, the BCC, and check 8
                ' fails.
                broken(If(c.Item1 > 0, c.Item1, frame.Length + c.Item1) - 1) = c.Item2
                ' The result is the number of the first check that fails, so each tuple breaks
                ' only one character.
                Assert.Equal(c.Item3, f.受信文字列検査(New String(broken)))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub RecGet_CutsTheValueAtTheComma_DropsSpacesAndUnit_PadsToLn()
        Using f As New Form1
            ' The value runs from just after the key to the next comma, with spaces dropped. A
            ' last argument of 0 strips the unit and 1 keeps it.
            Assert.Equal("12.5", f.RecGet("BP", "NO1,BP  12.5%,FI3", 0, 0))
            Assert.Equal("12.5%", f.RecGet("BP", "NO1,BP  12.5%,FI3", 0, 1))
            ' A length of 4 left-pads the 3 to a width of four.
            Assert.Equal("   3", f.RecGet("FI", "NO1,BP  12.5%,FI3", 4, 0))
            Assert.Equal("", f.RecGet("ZE", "NO1,BP  12.5%,FI3", 0, 0))
            ' A missing key, or a value made only of letters, gives an empty string.
            Assert.Equal("", f.RecGet("OQ", "NO1,OQabc", 0, 0))
        End Using
    End Sub

End Class
