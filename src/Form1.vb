' Receives measurement frames over a serial port, parses their comma-separated fields into one
' shared slot array, shows them on the form and can append each measurement to a CSV file. The
' port's DataReceived handler reads the waiting bytes and feeds them to a character-by-character
' state machine that collects one frame from SOH to CR in strRcv. On CR the frame is copied to
' rcvContents and 解釈 parses it: it fills strItemData through RecGet, stamps date and time, looks
' up the fish name, then calls DispItem and, when CSV output is on, CsvOut. Work triggered by the
' serial event thread reaches the controls through the Invoke-based Disp methods. serialInit needs
' paramData loaded first, and it clears the receive state before reopening the port.
Option Explicit On
Imports System.Text

Public Class Form1

#Region "変数"

    ''' <summary>
    ''' Port and display settings. They are read in MainForm_Load, replaced by the settings dialog,
    ''' and used by serialInit and visibleCtrl, so they must exist before either of those runs.
    ''' </summary>
    Private paramData As paramClass
    Private strSend As String
    ''' <summary>
    ''' Parser state: "通常" between frames, then "STX待", "ETX待", "BCC待" and "CR待". Only "BCC待"
    ''' changes how the next character is handled; the other states are only shown through
    ''' DispRcvMode.
    ''' </summary>
    Private strRcvMode As String
    Private fProtcor As Boolean
    Private fHoldSend As Boolean
    ''' <summary>
    ''' True while a 受信 line is open in strDispText. The first character of a frame starts a new
    ''' line, and CR closes it.
    ''' </summary>
    Private fRcvDisp As Boolean
    Private fChgDisp As Boolean
    ''' <summary>
    ''' Receive log text. Each frame's characters are appended in visibleCtrl form after a 受信:
    ''' prefix.
    ''' </summary>
    Private strDispText As String
    Private InputBuf As String
    ''' <summary>
    ''' Frame being assembled across DataReceived events, since one event may deliver part of a
    ''' frame or several frames.
    ''' </summary>
    Private strRcv As String
    ''' <summary>
    ''' Last complete frame. It starts at STX, because SOH is not stored, and ends with ETX, the
    ''' check character and CR.
    ''' </summary>
    Private rcvContents As String
    Private inFileLastModTime As String
    ''' <summary>
    ''' Set at the end of MainForm_Load. Until then DispPinStatus does nothing, so pin events during
    ''' startup leave the status labels alone.
    ''' </summary>
    Private fAlreadyInit As Boolean = False
    Private cntRetry As Integer

    Public Const MULTI_BLOCK_MAX As Integer = 20
    Private cntMultiBlock As Integer
    ''' <summary>
    ''' With MULTI_BLOCK_MAX at 20, VB sizes this array 0 to 20, which is 21 entries.
    ''' </summary>
    Private aryStrSend(MULTI_BLOCK_MAX) As String

    ''' <summary>
    ''' Set in MainForm_Load to the loop counter's final value, one past ItemIx.iOQ, which is 12.
    ''' </summary>
    Private ParamMax As Integer
    Private fRcvContents As Boolean
    Private fSndComplete As Boolean

#End Region


    ''' <summary>
    ''' ASCII control characters that frame the data: SOH opens a frame, STX and ETX bracket the
    ''' data block, one check character follows ETX, and CR ends the frame.
    ''' </summary>
    Public Const SOH As String = Chr(&H1)
    Public Const STX As String = Chr(&H2)
    Public Const ETX As String = Chr(&H3)
    Public Const EOT As String = Chr(&H4)
    Public Const ENQ As String = Chr(&H5)
    Public Const ACK As String = Chr(&H6)
    Public Const LF As String = Chr(&HA)
    Public Const CR As String = Chr(&HD)
    Public Const NAK As String = Chr(&H15)  '=21=0x15
    Public Const CAN As String = Chr(&H18)


    ''' <summary>
    ''' Names of ASCII codes 0 to 31 plus SP, indexed by character code. visibleCtrl uses entries 0
    ''' to 31 for control characters.
    ''' </summary>
    Dim aryCtrlStr() As String = {
"NUL", _
"SOH", _
"STX", _
"ETX", _
"EOT", _
"ENQ", _
"ACK", _
"BEL", _
"BS", _
"HT", _
"LF", _
"VT", _
"FF", _
"CR", _
"SO", _
"SI", _
"DLE", _
"DC1", _
"DC2", _
"DC3", _
"DC4", _
"NAK", _
"SYN", _
"ETB", _
"CAN", _
"EM", _
"SUB", _
"ESC", _
"FS", _
"GS", _
"RS", _
"US", _
"SP"
}

    Dim aryBlockStr() As String = { _
 "0", _
 "1", _
 "2", _
 "3", _
 "4", _
 "5", _
 "6", _
 "7", _
 "8", _
 "9", _
 ":", _
 ";", _
"<", _
"=", _
">", _
"?", _
"@", _
"A", _
"B", _
"C", _
"D", _
"E", _
"F" _
}


    ''' <summary>
    ''' Two-letter field headers searched for in a frame. Position i is the ItemIx value of the
    ''' field (NO is iNo, OF is iOF). RecGet steps exactly two characters past a header, so every
    ''' header must stay two characters long.
    ''' </summary>
    Private aryItemHeader() As String = {
        "NO",
    "CD",
    "BP",
    "ZE",
    "ZF",
    "ZG",
    "ZH",
    "ZI",
    "SF",
    "FI",
    "SE",
    "OQ",
    "OF"
    }
    ''' <summary>
    ''' One slot for each ItemIx.
    ''' </summary>
    Private strItemData(ItemIx.iName) As String

    ''' <summary>
    ''' Highest fish code that gets a name. 解釈 compares the code itself with this bound, not with
    ''' the length of aryFishName.
    ''' </summary>
    Private Const FishCdMax As Integer = 68
    Private aryFishName() As String = {
        "検量線",
        "マアジ", _
        "マアジ24h", _
        "マサバ", _
        "マサバ24h", _
        "ゴマサバ", _
        "ゴマサバ24h", _
        "マイワシ", _
        "マイワシ24h", _
        "サンマ", _
        "ブリ", _
        "ブリ24h", _
        "マグロ背", _
        "マグロ背24h", _
        "マグロ腹", _
        "マグロ腹24h", _
        "マグロ尾", _
        "マグロ尾24h", _
        "マダイ", _
        "マダイ24h", _
        "キンメダイ", _
        "キンメダイ24h", _
        "カツオ", _
        "サケ", _
        "サケ24h", _
       "ニジマス", _
        "ニジマス24h", _
        "サワラ", _
        "サワラ24h", _
        "メダイ", _
        "スズキ", _
        "スズキ24h", _
        "ハタハタ", _
        "マハタ", _
        "マハタ24h", _
        "ヒラソウダ", _
        "ヒラソウダ24h", _
        "アナゴ", _
        "マルアジ", _
        "魚Ａ", _
        "魚Ｂ", _
        "魚Ｃ", _
        "マダラ", _
        "魚の状態", _
        "生産地", _
        "生産地アタッチメント", _
        "消費地", _
        "ホッケ", _
        "ホッケ24h", _
        "カンパチ", _
        "シイラ", _
        "生鮮魚", _
        "生鮮魚", _
        "ハガツオ", _
        "ハガツオ24h", _
        "サーモン", _
        "サーモン24h", _
        "ウナギ", _
        "コイ", _
        "スマ", _
        "トロさわら", _
        "トロさわら24h", _
        "サツキマス", _
        "活魚", _
        "浦サワラ", _
        "アカムツ", _
        "室戸春ぶり", _
        "みえ春ぶり", _
        "とよひめシイラ", _
        "媛スマ"
    }

    ''CSV データ用の項目
    Private aryCsvDataName() As String = {
    "測定番号",
    "日付",
    "時刻",
    "魚種番号",
    "魚種名",
    "脂肪率(%)",
    "インピーダンス(Ω)",
    "DFA鮮度",
    "鮮度指数",
    "身質",
    "Type.S 鮮度"
    }
    ''' <summary>
    ''' Each entry is a strItemData index, matched by position to aryCsvDataName.
    ''' </summary>
    Private aryCsvDataItem() As Integer = {
    ItemIx.iNo,
    ItemIx.iDate,
    ItemIx.iTime,
    ItemIx.iCD,
    ItemIx.iName,
    ItemIx.iBP,
    ItemIx.iZI,
    ItemIx.iSF,
    ItemIx.iFI,
    ItemIx.iOQ,
    ItemIx.iOF
    }
    ''' <summary>
    ''' Must equal the length of aryCsvDataName and aryCsvDataItem, because CsvOut loops 0 to
    ''' itemMax - 1 over both.
    ''' </summary>
    Private Const CsvDataMax As Integer = 11

    ''CSV インピーダンス データ用の項目
    Private aryCsvImpName() As String = {
    "測定番号",
    "日付",
    "時刻",
    "2kHz(Ω)",
    "5kHz(Ω)",
    "20kHz(Ω)",
    "50kHz(Ω)",
    "100kHz(Ω)"
    }
    ''' <summary>
    ''' Impedance row: the ZE to ZI readings in the order of aryCsvImpName. iZI appears in both this
    ''' row and the data row.
    ''' </summary>
    Private aryCsvImpItem() As Integer = {
    ItemIx.iNo,
    ItemIx.iDate,
    ItemIx.iTime,
    ItemIx.iZE,
    ItemIx.iZF,
    ItemIx.iZG,
    ItemIx.iZH,
    ItemIx.iZI
    }
    Private Const CsvImpMax As Integer = 8

    Private DspMode As Integer
    ''' <summary>
    ''' Set by FontSizeChange; True when TextBoxBP currently shows a number.
    ''' </summary>
    Private fDspNum As Boolean
    ''' <summary>
    ''' Toggled on the UI thread by CSV_Out_OnOff and read on the serial thread in 解釈. It starts
    ''' False, so the first toggle turns output on.
    ''' </summary>
    Private fCsvOut As Boolean
    Private fDFA10size As Boolean = False


#Region "Delegates And Events"

    ' Delegates to enable thread shift when accessing controls.
    Public Delegate Sub DispItemDelegate()
    Public Delegate Sub DispMessageDelegate(ByVal s As String)
    Public Delegate Sub DispRcvModeDelegate(ByVal s As String)
    Public Delegate Sub DispPinStatusDelegate()

#End Region

#Region "コントロールの表示操作"

    ''' <summary>
    ''' Copies strItemData into the text boxes and translates the coded fields. It is called from 解釈
    ''' on the serial thread, so it re-invokes itself on the UI thread and returns, and the body
    ''' runs there. Slots still Nothing after startup compare equal to "" in VB string comparison,
    ''' so they count as empty.
    ''' </summary>
    Private Sub DispItem()
        ''データアイテムをコントロールへ表示

        If (Me.InvokeRequired) Then
            Dim d As New DispItemDelegate(AddressOf DispItem)
            Me.Invoke(d, New Object() {})
            Return

        End If

        TextBoxNO.Text = strItemData(ItemIx.iNo)
        TextBoxDate.Text = strItemData(ItemIx.iDate)
        TextBoxTime.Text = strItemData(ItemIx.iTime)
        TextBoxCD.Text = strItemData(ItemIx.iCD)
        TextBoxNM.Text = strItemData(ItemIx.iName)

        If strItemData(ItemIx.iSF) = "" Then
            TextBoxSF.Text = ""
        Else
            ' SF codes 1 to 7 map to the grade letters S to F, so "3" shows "B". Any other
            ' non-empty value shows "-".
            Select Case strItemData(ItemIx.iSF)
                Case "1"
                    TextBoxSF.Text = "S"
                Case "2"
                    TextBoxSF.Text = "A"
                Case "3"
                    TextBoxSF.Text = "B"
                Case "4"
                    TextBoxSF.Text = "C"
                Case "5"
                    TextBoxSF.Text = "D"
                Case "6"
                    TextBoxSF.Text = "E"
                Case "7"
                    TextBoxSF.Text = "F"
                Case Else
                    TextBoxSF.Text = "-"
            End Select
        End If

        If strItemData(ItemIx.iOQ) = "" Then
            TextBoxOQ.Text = ""
        Else

            ' Any OQ value other than 1 to 4 shows the measurement error text.
            Select Case strItemData(ItemIx.iOQ)
                Case "1"
                    TextBoxOQ.Text = "活かり身"
                Case "2"
                    TextBoxOQ.Text = "硬直"
                Case "3"
                    TextBoxOQ.Text = "完全硬直"
                Case "4"
                    TextBoxOQ.Text = "解凍品"
                Case Else
                    TextBoxOQ.Text = "測定ｴﾗｰ"
            End Select

            ' The fat unit label changes only when OQ has a value. BP "0" clears it, "4" picks the
            ' "or less" suffix and any other value the "or more" suffix. When OQ is empty the
            ' label keeps its previous text.
            Select Case strItemData(ItemIx.iBP)
                Case "0"
                    LabelFatUnit.Text = ""
                Case "4"
                    LabelFatUnit.Text = "％以下"
                Case Else
                    LabelFatUnit.Text = "％以上"
            End Select
        End If


        ' This block runs after the OQ block and overwrites TextBoxOQ, so a frame carrying both
        ' shows the OF wording. The text is laid out as an empty line, the state, then the second
        ' line.
        If strItemData(ItemIx.iOF) <> "" Then
            Select Case strItemData(ItemIx.iOF)
                Case "1"
                    TextBoxOQ.Text = vbCrLf & "生鮮魚" & vbCrLf & "(鮮度良好)"
                Case "2"
                    TextBoxOQ.Text = vbCrLf & "鮮魚" & vbCrLf & "(一般鮮度)"
                Case "3"
                    TextBoxOQ.Text = vbCrLf & "熟成" & vbCrLf & "(調理向き)"
                Case "4"
                    TextBoxOQ.Text = vbCrLf & "解凍品" & vbCrLf & " "
                Case Else
                    TextBoxOQ.Text = vbCrLf & "測定ｴﾗｰ" & vbCrLf & " "
            End Select
        End If

        TextBoxBP.Text = strItemData(ItemIx.iBP)
        TextBoxFI.Text = strItemData(ItemIx.iFI)
        TextBoxZE.Text = strItemData(ItemIx.iZE)
        TextBoxZF.Text = strItemData(ItemIx.iZF)
        TextBoxZG.Text = strItemData(ItemIx.iZG)
        TextBoxZH.Text = strItemData(ItemIx.iZH)
        TextBoxZI.Text = strItemData(ItemIx.iZI)

    End Sub

    ''' <summary>
    ''' Shows s in MsgText, marshalling to the UI thread when called from the serial event thread.
    ''' </summary>
    Private Sub DispMessage(ByVal s As String)

        If (Me.InvokeRequired) Then
            Dim d As New DispMessageDelegate(AddressOf DispMessage)
            Me.Invoke(d, New Object() {s})
        Else
            MsgText.Text = s
        End If

    End Sub

    ''' <summary>
    ''' The idle state "通常" shows as an empty label, so text appears only while a frame is in
    ''' progress.
    ''' </summary>
    Private Sub DispRcvMode(ByVal s As String)

        If (Me.InvokeRequired) Then
            Dim d As New DispRcvModeDelegate(AddressOf DispRcvMode)
            Me.Invoke(d, New Object() {s})
        Else
            If s <> "通常" Then
                RcvModeText.Text = s
            Else
                RcvModeText.Text = ""
            End If
        End If

    End Sub

#End Region


#Region "シリアル通信コントロール"

    ''' <summary>
    ''' Shows the CTS and DSR line states. The fAlreadyInit test comes before InvokeRequired, so
    ''' calls made during MainForm_Load return without touching the labels; this includes the call
    ''' from serialInit.
    ''' </summary>
    Private Sub DispPinStatus()

        If Not fAlreadyInit Then
            Exit Sub
        End If

        If (Me.InvokeRequired) Then
            Dim d As New DispPinStatusDelegate(AddressOf DispPinStatus)
            Me.Invoke(d, New Object() {})
            Exit Sub

        End If

        ' The holding states are read only while the port is open; a closed port shows both lines
        ' as off.
        If (Me.SerialPort1.IsOpen) Then

            If (Me.SerialPort1.CtsHolding) Then
                Me.StatusLabelCts.Text = "CTS:○"
            Else
                Me.StatusLabelCts.Text = "CTS:－"
            End If

            If (Me.SerialPort1.DsrHolding) Then
                Me.StatusLabelDsr.Text = "DSR:○"
            Else
                Me.StatusLabelDsr.Text = "DSR:－"
            End If

        Else
            Me.StatusLabelCts.Text = "CTS:－"
            Me.StatusLabelDsr.Text = "DSR:－"

        End If

    End Sub
#End Region


    ''' <summary>
    ''' Opens the settings dialog with the current parameters and the port names found on this
    ''' machine. On OK the parameters are saved and the port is reopened with them.
    ''' </summary>
    Private Sub 設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 設定ToolStripMenuItem.Click

        Using Dialog1 As New Dialog1()

            Dialog1.workParam = paramData

            ' Removes every non-digit, so each name is rebuilt as COM plus its digits: "COM12"
            ' stays "COM12". A name with no digits becomes just "COM".
            Dim r As System.Text.RegularExpressions.Regex = New System.Text.RegularExpressions.Regex("[^\d]")

            Dialog1.ports = System.IO.Ports.SerialPort.GetPortNames()

            Dim i As Integer
            For i = 0 To Dialog1.ports.Length - 1
                Dialog1.ports(i) = "COM" & r.Replace(Dialog1.ports(i), "")
            Next i

            If Dialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                paramData = Dialog1.workParam
                If Not paramData.WriteParameter() Then
                    MsgText.Text = paramData.errMessage
                End If
                ' Reopens even when the save failed, so the new settings apply to this session
                ' either way.
                serialInit()

            End If
        End Using
    End Sub

    ''' <summary>
    ''' Reopens the port with the current parameters and drops any partly received frame.
    ''' </summary>
    Private Sub 再接続ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 再接続ToolStripMenuItem.Click
        serialInit()
        Exit Sub

    End Sub


    Private Sub 終了xToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了xToolStripMenuItem.Click
        Me.Close()

    End Sub


    ''' <summary>
    ''' Loads parameters, clears the displayed fields and opens the port, and only then sets
    ''' fAlreadyInit. A failed parameter read shows its message, but startup continues with whatever
    ''' paramClass holds.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        paramData = New paramClass

        With paramData
            If Not .ReadParameter Then
                MsgText.Text = .errMessage
            End If
        End With

        Dim i As Integer
        ' Clears slots 0 to 11 only. iOF, iDate, iTime and iName stay Nothing until the first
        ' frame, and DispItem treats that as empty.
        For i = 0 To ItemIx.iOQ
            strItemData(i) = ""

        Next i
        '
        DispItem()
        '
        ParamMax = i
        ''シリアル通信ポートセット。
        Call serialInit()
        ''
        fAlreadyInit = True

    End Sub


    ''' <summary>
    ''' Applies paramData to SerialPort1 and opens it, reporting the outcome in MsgText and the
    ''' settings in the status bar.
    ''' </summary>
    Private Sub serialInit()
        ''
        If Me.SerialPort1.IsOpen Then
            ' Closing first is required because setting PortName on an open SerialPort raises
            ' InvalidOperationException.
            Me.SerialPort1.Close()
        End If

        ''
        strSend = ""
        ' Returns the parser to idle and drops any partial frame, so bytes from the old connection
        ' cannot merge with the new one.
        strRcvMode = "通常"
        fProtcor = False
        fHoldSend = False
        '
        fRcvDisp = False
        fChgDisp = False
        strDispText = ""
        InputBuf = ""
        strRcv = ""
        rcvContents = ""
        fRcvContents = False
        fSndComplete = False
        ''
        cntMultiBlock = 0

        With paramData
            Me.SerialPort1.PortName = .PortName
            Me.SerialPort1.BaudRate = paramData.BaudRate
            Me.SerialPort1.DataBits = paramData.DataBits
            Me.SerialPort1.Parity = paramData.Parity
            Me.SerialPort1.StopBits = paramData.StopBits
            Me.SerialPort1.Handshake = paramData.Handshake
            Me.SerialPort1.DtrEnable = paramData.DtrEnable
            Me.SerialPort1.RtsEnable = paramData.RtsEnable

            MsgText.Text = "通信ポートを開きます"
            ''ポートセットオープン。
            Try
                ' Open failures are shown in MsgText and not rethrown. The form keeps running with
                ' a closed port and receives nothing until a later serialInit succeeds.
                Me.SerialPort1.Open()
                MsgText.Text = "通信ポートを開きました"

            Catch iOpeEx As InvalidOperationException
                MsgText.Text = "既に…" + iOpeEx.Message
            Catch aOutEx As ArgumentOutOfRangeException
                MsgText.Text = "ﾌﾟﾛﾊﾟﾃｨが無効：" + aOutEx.Message
            Catch argEx As ArgumentException
                MsgText.Text = "ポート名が？" + argEx.Message
            Catch ioEx As System.IO.IOException
                MsgText.Text = "ポートが無効あるいは設定に失敗：" + ioEx.Message
            Catch UnauEx As UnauthorizedAccessException
                MsgText.Text = "ポートへのアクセス拒否：" + UnauEx.Message
            Catch ex As Exception
                MsgText.Text = ex.Message
            End Try
            ''ステータスバー。
            Dim strParity As String
            Dim strStopBit As String
            ' The status text is built from the saved parameters rather than the port. Mark and
            ' Space parity show as None, and any stop-bit setting other than One shows as 2.
            Select Case .Parity
                Case System.IO.Ports.Parity.Odd
                    strParity = "Odd"
                Case System.IO.Ports.Parity.Even
                    strParity = "Even"
                Case Else
                    strParity = "None"
            End Select
            If .StopBits = System.IO.Ports.StopBits.One Then
                strStopBit = "1"
            Else
                strStopBit = "2"
            End If

            StatusLabel.Text = .PortName & ":" & .BaudRate & "," & .DataBits & "," & strParity & "," & strStopBit

            ''
            DispPinStatus()

        End With

    End Sub


    ''' <summary>
    ''' SerialPort raises this on a worker thread, not the UI thread. InputBuf holds only this
    ''' event's bytes; frame state carried between events lives in strRcv and strRcvMode.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived

        InputBuf = ""
        Try


            While (Me.SerialPort1.BytesToRead > 0) '受信データがある間繰り返し
                ' Each byte becomes one character, which lets the parser compare it directly with
                ' the control constants. A read error ends the loop, and the bytes read so far are
                ' still processed.
                Me.InputBuf &= Chr(SerialPort1.ReadByte()) '1バイト受信
            End While

        Catch ex As Exception

        End Try

        ''
        DP6100受信(InputBuf)
        ''
        DispPinStatus()

    End Sub


    Private Sub SerialPort1_PinChanged(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialPinChangedEventArgs) Handles SerialPort1.PinChanged
        DispPinStatus()

    End Sub

    ''' <summary>
    ''' Feeds each received character through the frame state machine and appends its visible form
    ''' to strDispText. For example, SOH, STX, "NO 12", ETX, b, CR leaves rcvContents = STX &amp;
    ''' "NO 12" &amp; ETX &amp; b &amp; CR and calls 解釈 once.
    ''' </summary>
    Public Sub DP6100受信(ByVal 受信文字 As String)

        Dim cntrcv As Integer
        Dim rcvchr As Integer
        Dim str As String

        cntrcv = Len(受信文字)

        For rcvchr = 1 To cntrcv

            str = Mid(受信文字, rcvchr, 1)

            If Not fRcvDisp Then
                strDispText &= (vbNewLine + "受信: " + visibleCtrl(str))
                fRcvDisp = True
            Else
                strDispText &= visibleCtrl(str)
            End If

            '受信時のコントロール制御。
            fChgDisp = True ''コントロール表示タイミング。

            ''
            Select Case strRcvMode

                ' The one character after ETX is the check character. It is stored whatever its
                ' value, even if it equals SOH, STX, ETX or CR, which is why this state bypasses
                ' the control-character switch.
                Case "BCC待"
                    ''1文字受信。
                    strRcv &= str
                    strRcvMode = "CR待"
                    DispRcvMode(strRcvMode)


                ' In every other state, including "CR待", control characters are recognised
                ' wherever they appear. A CR ends the frame even if no SOH was seen.
                Case Else

                    Select Case str
                        Case SOH '	データフレーム Host <=> DP-6100 
                            ' Starts a new frame and throws away any unfinished one.
                            strRcv = ""
                            strRcvMode = "STX待"
                            DispRcvMode(strRcvMode)

                        Case STX ''ブロック開始。
                            '' stx <= DATA <= BCC <= ETX
                            '' where <DATA>の先頭にBlock_Numberが付く。
                            strRcv &= str
                            strRcvMode = "ETX待"
                            DispRcvMode(strRcvMode)

                        Case ETX ''ブロック終了。
                            strRcv &= str
                            strRcvMode = "BCC待"
                            DispRcvMode(strRcvMode)

                        Case CR  ''ブロックチェック終了。
                            strRcv &= str
                            strRcvMode = "通常"
                            DispRcvMode(strRcvMode)

                            ' The frame goes to 解釈 on this thread, so parsing, display and CSV
                            ' output finish before the next character of this batch is examined.
                            rcvContents = strRcv
                            fRcvContents = True

                            ''受領メッセージ。
                            DispMessage("受信: " & visibleCtrl(rcvContents))
                            strRcv = ""
                            fRcvDisp = False

                            ''========================================================
                            ''解釈。
                            解釈()

                        ' Data characters are appended, and so are characters arriving between
                        ' frames. Those stray characters stay in front of the next frame unless a
                        ' SOH clears them.
                        Case Else

                            strRcv &= str

                    End Select

            End Select

        Next rcvchr

    End Sub


    ''' <summary>
    ''' Turns the last complete frame into display and CSV values. Each call overwrites all 16 slots
    ''' of strItemData, and the date and time come from the PC clock at parse time, not from the
    ''' frame.
    ''' </summary>
    Private Sub 解釈()

        Dim i As Integer


        ' Taken once before parsing, so the date and time describe the same instant.
        Dim rcvTime As DateTime = DateTime.Now

        ' aryItemHeader must stay in ItemIx order 0 to 12, because field i lands in
        ' strItemData(i). A header missing from the frame yields "", so no value carries over from
        ' the previous measurement. Fields are read from the text before ETX, so ETX, BCC and CR
        ' never reach the last value.
        Dim rcvText As String = Split(rcvContents, ETX)(0)
        For i = 0 To ItemIx.iOF
            strItemData(i) = RecGet(aryItemHeader(i), rcvText, 0, 0)
        Next i

        strItemData(ItemIx.iDate) = rcvTime.ToString("yyyy/MM/dd")
        '    
        strItemData(ItemIx.iTime) = rcvTime.ToString("HH:mm:ss")
        ''魚名を付ける。
        If IsNumeric(strItemData(ItemIx.iCD)) Then
            ' Only a numeric CD reaches CInt, which raises on text. Codes 1 to FishCdMax map to
            ' aryFishName(code - 1): code 2 gives index 1, "マアジ". Zero, negative codes, codes
            ' above 68 and a CD that is empty or not numeric give an empty name.
            Dim fs As Integer = CInt(strItemData(ItemIx.iCD))
            If fs > 0 And fs <= FishCdMax Then
                strItemData(ItemIx.iName) = aryFishName(fs - 1)
            Else
                strItemData(ItemIx.iName) = ""

            End If
        Else
            strItemData(ItemIx.iName) = ""

        End If

        DispItem()
        '
        ''出力。
        If fCsvOut Then
            If strItemData(ItemIx.iZE) = "" Then
                CsvOut(aryCsvDataItem, aryCsvDataName, CsvDataMax, paramData.DataCsvPath)
            Else
                CsvOut(aryCsvImpItem, aryCsvImpName, CsvImpMax, paramData.ImpCsvPath)
            End If
        End If

    End Sub



    ''' <summary>
    ''' Checks a whole frame string. It returns 0 when the string passes, otherwise the number of
    ''' the first failed check: 1 means no SOH in positions 1 and 2, 2 and 3 mean non-digits in
    ''' positions 3 and 4, 5 a non-printable character in position 6, 6 no STX in position 7, 7 no
    ''' ETX third from the end, 8 a bad check character and 9 no final CR. This form starts with two
    ''' SOH characters, unlike rcvContents.
    ''' </summary>
    Public Function 受信文字列検査(ByVal 文字列 As String) As Integer


        ''１） SOH があるか？
        If Mid(文字列, 1, 1) <> SOH _
        Or Mid(文字列, 2, 1) <> SOH Then
            受信文字列検査 = 1
            Exit Function
        End If


        If Mid(文字列, 3, 1) < "0" Or Mid(文字列, 3, 1) > "9" Then
            受信文字列検査 = 2
            Exit Function
        End If
        If Mid(文字列, 4, 1) < "0" Or Mid(文字列, 4, 1) > "9" Then
            受信文字列検査 = 3
            Exit Function
        End If


        If Mid(文字列, 6, 1) < " " Or Mid(文字列, 6, 1) > "~" Then
            受信文字列検査 = 5
            Exit Function
        End If

        If Mid(文字列, 7, 1) <> STX Then
            受信文字列検査 = 6
            Exit Function
        End If

        ' Right(..., 3) takes ETX, the check character and CR, and its first character must be
        ' ETX.
        If Strings.Left(Strings.Right(文字列, 3), 1) <> ETX Then
            受信文字列検査 = 7  ''ＥＴＸがこない。
            Exit Function
        End If

        Dim bcc As Integer
        bcc = 0
        Dim bchr As Integer
        ' XORs every character from position 3 through the check character, leaving out the final
        ' CR. The total is zero exactly when the check character equals the XOR of the others: if
        ' those characters XOR to &H41, the check character must be "A".
        For bchr = 3 To Len(文字列) - 1
            bcc = bcc Xor Asc(Mid(文字列, bchr, 1))
        Next bchr

        If (bcc <> 0) Then
            受信文字列検査 = 8
            Exit Function
        End If


        ''４）　最後がCRかどうか。
        If Strings.Right(文字列, 1) <> CR Then
            受信文字列検査 = 9
            Exit Function
        End If
        ''
        受信文字列検査 = 0


    End Function

    ''' <summary>
    ''' Returns the value after header DatHed in the comma-separated text Buf. The first
    ''' case-insensitive match anywhere in Buf is used, and a missing header gives "". The value
    ''' runs from two characters after the header up to the next comma, with leading spaces skipped.
    ''' Ln left-pads the result with spaces to at least Ln characters.
    ''' </summary>
    Public Function RecGet(ByVal DatHed As String, ByVal Buf As String, ByVal Ln As Integer, ByVal MCr As Integer) As String
        '
        ''   Function RecGet
        '
        Dim i%, j%, c$
        '
        If (Strings.Right(Buf, 1) <> ",") Then Buf = Buf & ","
        ' The comma appended above makes the last field end at a comma too, so the comma search
        ' below always finds one.
        i = InStr(1, Buf, DatHed, CompareMethod.Text)
        If (i = 0) Then
            Return ""
        End If
        ' Steps over the two-character header. For "NO 12,BP 15.3%," and header BP found at 7, i
        ' becomes 9, the space before the value.
        i = i + 3 - 1

        ' j becomes the value's length up to the comma. In the example the comma at 15 gives j =
        ' 6, and skipping the space then gives i = 10 and j = 5.
        j = InStr(i, Buf, ",", CompareMethod.Text)
        j = j - i
        While (j > 0)
            c = Mid(Buf, i, 1)
            If (c <> " ") Then
                Exit While
            End If

            i = i + 1
            j = j - 1
        End While
        ' With MCr 0, trims from the right until a digit or "." is found: "15.3%" loses "%" and
        ' yields "15.3". A value with no digit or dot, such as "S", is trimmed to "", and 解釈
        ' always passes MCr 0.
        If (MCr = 0 And j > 0) Then
            While (j > 0)
                c = Mid(Buf, i + j - 1, 1)
                ''スペースまたは数値以外の場合。
                If (c >= "0" And c <= "9") = False Then
                    If c <> "." Then
                        j = j - 1
                    Else
                        Exit While
                    End If
                Else
                    Exit While
                End If

            End While
        End If
        ' Ln is a minimum width. In the example, Ln 0 becomes 4 and no spaces are added.
        If (Ln < j) Then Ln = j
        RecGet = Space(Ln - j) & Mid(Buf, i, j)

    End Function

    ''' <summary>
    ''' Renders characters for the receive log. With AllCodeDisp set, every character becomes
    ''' &lt;hh&gt;. Otherwise control characters become &lt;NAME&gt; or &lt;hh&gt; depending on
    ''' CodeDisp, and a space becomes &lt;SP&gt;, &lt;20&gt; or itself depending on SpaseDisp and
    ''' CodeDisp. Printable ASCII and the half-width katakana range stay as they are.
    ''' </summary>
    Private Function visibleCtrl(ByVal strSrc As String) As String

        Dim strDesti As String
        Dim c As String
        Dim cnt As Integer

        strDesti = ""

        If paramData.AllCodeDisp Then

            For cnt = 1 To Len(strSrc)
                ' Right("0" & Hex(...), 2) pads to two hex digits, so code 6 gives "<06>". For
                ' codes above &HFF only the last two digits remain.
                strDesti &= ("<" & Strings.Right("0" & Hex(Asc(Mid(strSrc, cnt, 1))), 2) & ">")
            Next cnt

        Else

            For cnt = 1 To Len(strSrc)
                c = Mid(strSrc, cnt, 1)

                Select Case c

                    Case Is < " "
                        If paramData.CodeDisp Then
                            strDesti &= ("<" & Strings.Right("0" & Hex(Asc(c)), 2) & ">")
                        Else
                            ' Asc of a character below space is 0 to 31, which is always inside
                            ' aryCtrlStr: ACK gives "<ACK>".
                            strDesti &= ("<" & aryCtrlStr(Asc(c)) & ">")
                        End If

                    Case " "
                        If paramData.SpaseDisp Then
                            If paramData.CodeDisp Then
                                strDesti &= "<20>"
                            Else
                                strDesti &= "<SP>"
                            End If
                        Else
                            strDesti &= " "
                        End If

                    ' The half-width katakana range is tested before Is > "~", so these characters
                    ' are kept instead of shown as hex.
                    Case " " To "~", "｡" To "ﾟ"

                        strDesti &= c

                    Case Is > "~"
                        strDesti &= ("<" & Strings.Right("0" & Hex(Asc(c)), 2) & ">")


                    Case Else

                        strDesti &= "<??>"

                End Select

            Next cnt

        End If

        Return strDesti

    End Function


    ''' <summary>
    ''' Appends one row of strItemData values to filePath in Shift-JIS, taking the slots in the
    ''' order aryItem lists them. If the file does not exist yet, the header row from aryName is
    ''' written first. Each row ends with a trailing comma. If writing the header fails, the error
    ''' is shown and the data row is skipped.
    ''' </summary>
    Private Sub CsvOut(ByRef aryItem() As Integer, ByRef aryName() As String, ByVal itemMax As Integer, ByVal filePath As String)
        Dim wakuStr As String
        Dim pickNum As Integer

        If System.IO.File.Exists(filePath) Then '出力先ファイルがある場合
        Else

            ''文字列を作る。
            wakuStr = ""
            For pickNum = 0 To itemMax - 1
                wakuStr &= (aryName(pickNum) & ",")
            Next pickNum

            Try
                Dim inFile As System.IO.FileStream
                Dim stmWriter As System.IO.StreamWriter

                ' OpenWrite creates the file or opens it without truncating, and the seek to the
                ' end below turns the write into an append.
                inFile = System.IO.File.OpenWrite(filePath)
                ''
                stmWriter = New System.IO.StreamWriter(inFile, Encoding.GetEncoding("Shift-JIS"))
                '
                stmWriter.BaseStream.Seek(0, System.IO.SeekOrigin.End)
                stmWriter.WriteLine(wakuStr)
                stmWriter.Flush()
                stmWriter.Close()

                inFile.Close()

            Catch ex As Exception

                DispMessage(ex.Message)

                Return

            End Try

        End If

        ''文字列を作る。
        wakuStr = ""
        ' aryItem holds strItemData indexes. Entry 4 of aryCsvDataItem is iName, so the fifth
        ' column of a data row is the fish name.
        For pickNum = 0 To itemMax - 1
            wakuStr &= (strItemData(aryItem(pickNum)) & ",")
        Next pickNum

        Try

            Dim inFile As System.IO.FileStream
            Dim stmWriter As System.IO.StreamWriter

            inFile = System.IO.File.OpenWrite(filePath)
            ''
            stmWriter = New System.IO.StreamWriter(inFile, Encoding.GetEncoding("Shift-JIS"))
            '
            stmWriter.BaseStream.Seek(0, System.IO.SeekOrigin.End)
            stmWriter.WriteLine(wakuStr)
            stmWriter.Flush()
            stmWriter.Close()
            inFile.Close()

            Dim fn As String = System.IO.Path.GetFileName(filePath)
            Dim disp As String = "デスクトップに " & fn & " を出力しました"

            DispMessage(disp)

        Catch ex As Exception

            DispMessage(ex.Message)

            Return
        End Try

    End Sub

#Region "CSV出力設定"

    Private Sub ButtonCSV_Click(sender As Object, e As EventArgs) Handles ButtonCSV.Click

        CSV_Out_OnOff()

    End Sub

    ''' <summary>
    ''' Asks once after the form first appears. Only OK turns CSV output on, because fCsvOut still
    ''' holds its initial False and CSV_Out_OnOff toggles it.
    ''' </summary>
    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles Me.Shown


        Using d As New Dialog2

            Dim r As DialogResult = d.ShowDialog()
            If r <> DialogResult.OK Then
                Return

            End If

            CSV_Out_OnOff()

        End Using

    End Sub

    ''' <summary>
    ''' Flips fCsvOut and updates the button to match. 解釈 reads the flag on the next complete frame.
    ''' </summary>
    Private Sub CSV_Out_OnOff()

        If Not fCsvOut Then
            fCsvOut = True
            ButtonCSV.Text = "CSV出力:ON"
            ButtonCSV.BackColor = System.Drawing.Color.GreenYellow
            DispMessage("ディスクトップに CSV ファイルを出力します")
        Else
            fCsvOut = False
            ButtonCSV.Text = "CSV出力:OFF"
            ButtonCSV.BackColor = System.Drawing.SystemColors.Control
            DispMessage("ファイル出力を行いません")
        End If

    End Sub

#End Region

    Private Sub TableLayoutPanel1_Resize(sender As Object, e As EventArgs) Handles TableLayoutPanel1.Resize

        FontSizeChange()

    End Sub


    ''' <summary>
    ''' Derives candidate font sizes from the table's row heights and column widths, each as (size -
    ''' 11) / 1.3334, and keeps the smaller of the height and width figures. A 100-pixel row gives
    ''' (100 - 11) / 1.3334, about 66.7.
    ''' </summary>
    Private Sub FontSizeChange()

        Dim rtn As Integer
        Dim r() As Integer
        Dim c() As Integer

        r = TableLayoutPanel1.GetRowHeights()
        c = TableLayoutPanel1.GetColumnWidths()

        If r.Length >= 5 And c.Length >= 5 Then

            rtn = r(3)
            Dim h As Single = (rtn - 4 - 7) / 1.3334

            rtn = CInt(c(3) * 5 / 7)
            Dim w As Single = (rtn - 4 - 7) / 1.3334
            If h > w Then
                h = w
            End If

            rtn = r(5) + r(6)
            h = (rtn - 4 - 7) / 1.3334

            ' The width allowance for the BP row depends on whether TextBoxBP holds a number: c(3)
            ' * 4 / 1.5 when it does, c(3) * 4 / 3 otherwise. fDspNum records which case applied.
            If IsNumeric(TextBoxBP.Text) Then
                rtn = CInt(c(3) * 4 / 1.5)
                fDspNum = True
            Else
                rtn = CInt(c(3) * 4 / 3)
                fDspNum = False
            End If

            w = (rtn - 4 - 7) / 1.3334
            If h > w Then
                h = w
            End If

            rtn = r(5)
            h = (rtn - 4 - 7) / 1.3334
            rtn = CInt(c(5) * 1 / 1)

            w = (rtn - 4 - 7) / 1.3334
            If h > w Then
                h = w
            End If

        End If

    End Sub

    ''' <summary>
    ''' Slot indexes into strItemData. Values 0 to 12 must follow aryItemHeader's order, because 解釈
    ''' fills slot i from header i. Slots 13 to 15 are filled by 解釈 itself from the clock and the
    ''' fish code.
    ''' </summary>
    Private Enum ItemIx As Integer
        iNo = 0
        iCD = 1
        iBP = 2
        iZE = 3
        iZF = 4
        iZG = 5
        iZH = 6
        iZI = 7
        iSF = 8
        iFI = 9
        iSE = 10
        iOQ = 11
        iOF = 12
        iDate = 13
        iTime = 14
        iName = 15
    End Enum

End Class
