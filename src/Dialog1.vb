''' <summary>
''' Shows the settings of workParam, with the names in ports to pick from. OK writes the fields
''' back into workParam; Cancel leaves it as it was.
''' </summary>
Public Class Dialog1

    ''' <summary>
    ''' The caller sets this before showing the dialog; Load reads it and OK writes the controls
    ''' back into it.
    ''' </summary>
    Public workParam As paramClass
    Public ports As String()

    Private Sub Dialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The port names are added to the list first, then the saved name is put in Text.
        ' MenuTests expects COM1 to show, with as many items as GetPortNames returns.
        ComboBoxPortName.Items.AddRange(ports)
        ComboBoxPortName.Text = workParam.PortName
        NumericUpDownBaudRate.Value = workParam.BaudRate
        NumericUpDownDataBits.Value = workParam.DataBits
        ' Parity's enum values (None 0, Odd 1, Even 2, Mark 3, Space 4) are used as the list
        ' index, so the list must keep that order. OK maps the index back the same way.
        ComboBoxParity.SelectedIndex = workParam.Parity
        ' StopBits.One is 1 and Two is 2, so index 0 means one stop bit. A saved 2 selects index
        ' 1, and OK adds the 1 back.
        ComboBoxStopBits.SelectedIndex = workParam.StopBits - 1
        ' Only None maps to the first entry. Every other handshake shows as the second entry and
        ' is saved as RequestToSend on OK.
        If workParam.Handshake = System.IO.Ports.Handshake.None Then
            ComboBoxHandshake.SelectedIndex = 0
        Else
            ComboBoxHandshake.SelectedIndex = 1
        End If
        CheckBoxDtrEnable.Checked = workParam.DtrEnable
        CheckBoxRtsEnable.Checked = workParam.RtsEnable
        CheckBoxSpaseDisp.Checked = workParam.SpaseDisp
        CheckBoxCodeDisp.Checked = workParam.CodeDisp
        CheckBoxAllCodeDisp.Checked = workParam.AllCodeDisp

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        workParam.PortName = ComboBoxPortName.Text
        ' NumericUpDown.Value is a Decimal and is converted here to the field's type.
        workParam.BaudRate = NumericUpDownBaudRate.Value
        workParam.DataBits = NumericUpDownDataBits.Value
        workParam.Parity = ComboBoxParity.SelectedIndex
        workParam.StopBits = ComboBoxStopBits.SelectedIndex + 1
        If ComboBoxHandshake.SelectedIndex = 0 Then
            workParam.Handshake = System.IO.Ports.Handshake.None
        Else
            workParam.Handshake = System.IO.Ports.Handshake.RequestToSend
        End If
        workParam.DtrEnable = CheckBoxDtrEnable.Checked
        workParam.RtsEnable = CheckBoxRtsEnable.Checked
        workParam.SpaseDisp = CheckBoxSpaseDisp.Checked
        workParam.CodeDisp = CheckBoxCodeDisp.Checked
        workParam.AllCodeDisp = CheckBoxAllCodeDisp.Checked

    End Sub

End Class
