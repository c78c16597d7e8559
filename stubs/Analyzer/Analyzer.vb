''' <summary>
''' A stand-in for the fish analyzer on its serial line, which these machines lack (and Mono's
''' SerialPort raises no DataReceived). It starts the real Form1 and, once the start-up question is
''' answered, sends each measurement text on its command line to DP6100受信 as one frame, from a
''' worker thread as the serial port's event thread would, two seconds apart.
''' </summary>
Module Analyzer

    Sub Main(ByVal args As String())
        Dim f As New Form1
        AddHandler f.Shown, Sub() Call New Threading.Thread(Sub() Send(f, args)) With {.IsBackground = True}.Start()
        Application.Run(f)
    End Sub

    Private Sub Send(ByVal f As Form1, ByVal texts As String())
        For Each text As String In texts
            Threading.Thread.Sleep(2000)
            ' SOH, SOH, block header, STX, text, ETX, BCC (XOR of the header through ETX), CR.
            Dim block As String = "0100" & Form1.STX & text & Form1.ETX
            Dim bcc As Integer = 0
            For Each c As Char In block
                bcc = bcc Xor AscW(c)
            Next
            f.DP6100受信(Form1.SOH & Form1.SOH & block & ChrW(bcc) & Form1.CR)
        Next
    End Sub

End Module
