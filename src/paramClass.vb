' Holds serial-port and display settings as parallel key/value string arrays, with typed
' properties that parse and format entries by their enum position. ReadParameter copies matching
' param elements from an XML file into the value array. If that file is absent, ReadParameter
' writes a new one holding the current values instead. WriteParameter moves any existing file
' aside, rebuilds it through NewParameter, then deletes the moved copy. ReadParameter,
' WriteParameter and NewParameter return False on failure and leave the exception text in
' errMessage, which each public method clears first.
Imports System.Xml
Imports System.IO

Public Class paramClass

	Private strConfigPath As String = ""
	''' <summary>
	''' Has no property; only the constructor sets it, and WriteParameter uses it to hold the
	''' previous config file while the new one is saved.
	''' </summary>
	Private strTmpConfigPath As String = ""
	Private strDataCsvPath As String = ""
	Private strImpCsvPath As String = ""
	Private strTextPath As String = ""

	''' <summary>
	''' Each member's position indexes both aryKeyName and aryValueData, so the order here must
	''' match both arrays.
	''' </summary>
	Private Enum pIndex
		iPortName
		iBaudRate
		iDataBits
		iParity
		iStopBits
		iHandshake
		iDtrEnable
		iRtsEnable
		iSpaseDisp
		iCodeDisp
		iAllCodeDisp
		iInterval
	End Enum

	''' <summary>
	''' Loop bound for reading and writing; it must equal the length of both arrays (12), or entries
	''' are skipped or indexing goes out of range.
	''' </summary>
	Private valParamCount As Integer = 12
	Private aryKeyName As String() = { _
		"PortName", "BaudRate", "DataBits", "Parity", _
		"StopBits", "Handshake", _
		"DtrEnable", "RtsEnable", _
		"SpaceDisp", "CodeDisp", _
		"AllCodeDisp", _
		"Interval"}
	''' <summary>
	''' Defaults, kept as text exactly as they are written to XML; they survive for any key the file
	''' lacks and fill a newly created file.
	''' </summary>
	Private aryValueData As String() = { _
		"COM1", "9600", "8", "None", _
		"1", "Rts", _
		"True", "True", _
		"False", "False", _
		"False", _
		"200"}

	Private strErrMessage As String = ""

	Public Property ConfigPath() As String
		Get
			Return strConfigPath
		End Get
		Set(ByVal value As String)
			strConfigPath = value
		End Set
	End Property
	Public Property DataCsvPath() As String
		Get
			Return strDataCsvPath
		End Get
		Set(ByVal value As String)
			strDataCsvPath = value
		End Set
	End Property
	Public Property ImpCsvPath() As String
		Get
			Return strImpCsvPath
		End Get
		Set(ByVal value As String)
			strImpCsvPath = value
		End Set
	End Property
	Public Property TextPath() As String
		Get
			Return strTextPath
		End Get
		Set(ByVal value As String)
			strTextPath = value
		End Set
	End Property

	Public Property PortName() As String
		Get
			Return aryValueData(pIndex.iPortName)
		End Get
		Set(ByVal value As String)
			aryValueData(pIndex.iPortName) = value
		End Set
	End Property

	Public Property BaudRate() As Integer
		Get
			' CInt raises InvalidCastException if the stored text is not numeric, for example
			' "abc" read from the file; the property does not catch it.
			Return CInt(aryValueData(pIndex.iBaudRate))
		End Get
		Set(ByVal value As Integer)
			aryValueData(pIndex.iBaudRate) = CStr(value)
		End Set
	End Property
	Public Property DataBits() As Integer
		Get
			Return CInt(aryValueData(pIndex.iDataBits))
		End Get
		Set(ByVal value As Integer)
			aryValueData(pIndex.iDataBits) = CStr(value)
		End Set
	End Property
	Public Property Parity() As IO.Ports.Parity
		Get
			' Matching ignores case, and any unrecognised text, such as "Mark" or "Space", reads
			' as None; the setter likewise stores "None" for those values.
			Select Case LCase(aryValueData(pIndex.iParity))
				Case "odd"
					Return IO.Ports.Parity.Odd
				Case "even"
					Return IO.Ports.Parity.Even
				Case Else
					Return IO.Ports.Parity.None
			End Select
		End Get
		Set(ByVal value As IO.Ports.Parity)
			Select Case value
				Case IO.Ports.Parity.Odd
					aryValueData(pIndex.iParity) = "Odd"
				Case IO.Ports.Parity.Even
					aryValueData(pIndex.iParity) = "Even"
				Case Else
					aryValueData(pIndex.iParity) = "None"
			End Select
		End Set
	End Property
	Public Property StopBits() As IO.Ports.StopBits
		Get
			' Only the exact text "2" gives Two; "1", "1.5" or anything else reads as One.
			Select Case LCase(aryValueData(pIndex.iStopBits))
				Case "2"
					Return IO.Ports.StopBits.Two
				Case Else
					Return IO.Ports.StopBits.One
			End Select
		End Get
		Set(ByVal value As IO.Ports.StopBits)
			Select Case value
				Case IO.Ports.StopBits.Two
					aryValueData(pIndex.iStopBits) = "2"
				Case Else
					aryValueData(pIndex.iStopBits) = "1"
			End Select
		End Set
	End Property
	Public Property Handshake() As IO.Ports.Handshake
		Get
			' "rts" in any case gives RequestToSend; other handshake names such as XOnXOff read as
			' None.
			Select Case LCase(aryValueData(pIndex.iHandshake))
				Case "rts"
					Return IO.Ports.Handshake.RequestToSend
				Case Else
					Return IO.Ports.Handshake.None
			End Select
		End Get
		Set(ByVal value As IO.Ports.Handshake)
			Select Case value
				Case IO.Ports.Handshake.RequestToSend
					aryValueData(pIndex.iHandshake) = "Rts"
				Case Else
					aryValueData(pIndex.iHandshake) = "None"
			End Select
		End Set
	End Property
	Public Property DtrEnable() As Boolean
		Get
			' Only "false" in any case gives False; any other text, including an empty value,
			' reads as True.
			Select Case LCase(aryValueData(pIndex.iDtrEnable))
				Case "false"
					Return False
				Case Else
					Return True
			End Select
		End Get
		Set(ByVal value As Boolean)
			' The setter always stores the canonical "True" or "False" spelling, which the getter
			' above reads back unchanged.
			If value = False Then
				aryValueData(pIndex.iDtrEnable) = "False"
			Else
				aryValueData(pIndex.iDtrEnable) = "True"
			End If
		End Set
	End Property
	Public Property RtsEnable() As Boolean
		Get
			Select Case LCase(aryValueData(pIndex.iRtsEnable))
				Case "false"
					Return False
				Case Else
					Return True
			End Select
		End Get
		Set(ByVal value As Boolean)
			If value = False Then
				aryValueData(pIndex.iRtsEnable) = "False"
			Else
				aryValueData(pIndex.iRtsEnable) = "True"
			End If
		End Set
	End Property
	''' <summary>
	''' Uses the same rule as DtrEnable: only "false" turns the option off.
	''' </summary>
	Public Property SpaseDisp() As Boolean
		Get
			Select Case LCase(aryValueData(pIndex.iSpaseDisp))
				Case "false"
					Return False
				Case Else
					Return True
			End Select
		End Get
		Set(ByVal value As Boolean)
			If value = False Then
				aryValueData(pIndex.iSpaseDisp) = "False"
			Else
				aryValueData(pIndex.iSpaseDisp) = "True"
			End If
		End Set
	End Property
	Public Property CodeDisp() As Boolean
		Get
			Select Case LCase(aryValueData(pIndex.iCodeDisp))
				Case "false"
					Return False
				Case Else
					Return True
			End Select
		End Get
		Set(ByVal value As Boolean)
			If value = False Then
				aryValueData(pIndex.iCodeDisp) = "False"
			Else
				aryValueData(pIndex.iCodeDisp) = "True"
			End If
		End Set
	End Property
	Public Property AllCodeDisp() As Boolean
		Get
			Select Case LCase(aryValueData(pIndex.iAllCodeDisp))
				Case "false"
					Return False
				Case Else
					Return True
			End Select
		End Get
		Set(ByVal value As Boolean)
			If value = False Then
				aryValueData(pIndex.iAllCodeDisp) = "False"
			Else
				aryValueData(pIndex.iAllCodeDisp) = "True"
			End If
		End Set
	End Property
	Public Property Interval() As Integer
		Get
			' Subject to the same CInt conversion as BaudRate, so non-numeric text from the file
			' throws here.
			Return CInt(aryValueData(pIndex.iInterval))
		End Get
		Set(ByVal value As Integer)
			aryValueData(pIndex.iInterval) = CStr(value)
		End Set
	End Property

	Public ReadOnly Property errMessage() As String
		Get
			Return strErrMessage
		End Get
	End Property

	Public Function ReadParameter() As Boolean
		strErrMessage = ""

		' A missing file is not an error: NewParameter creates it from the current, usually
		' default, values.
		If File.Exists(strConfigPath) = True Then
			Dim xmlDOM As New XmlDocument
			Dim xmlNode As XmlNode
			Dim strIndex As String

			' With no resolver, Load does not fetch external DTDs or entities that the document
			' references.
			xmlDOM.XmlResolver = Nothing
			Try
				xmlDOM.Load(strConfigPath)
			Catch ex As Exception
				strErrMessage = ex.Message
				Return False
			End Try

			For i As Integer = 0 To valParamCount - 1
				' Builds, for example, configuration/serialSettings/param[@key='BaudRate'] and
				' selects the first element with that key.
				strIndex = "configuration/serialSettings/param[@key='" & aryKeyName(i) & "']"
				xmlNode = xmlDOM.SelectSingleNode(strIndex)
				' Keys not found leave the existing array value in place, so a partial file keeps
				' the defaults for the rest.
				If (xmlNode IsNot Nothing) Then
					aryValueData(i) = xmlNode.Attributes.GetNamedItem("value").Value
				End If
			Next
		Else
			If NewParameter() = False Then
				Return False
			End If
		End If
		Return True
	End Function

	Public Function WriteParameter() As Boolean

		strErrMessage = ""

		If File.Exists(strConfigPath) = False Then
			If NewParameter() = False Then
				Return False
			End If
		Else
			' File.Move throws if the destination already exists, so a leftover temporary file is
			' removed first.
			If File.Exists(strTmpConfigPath) = True Then
				Try
					File.Delete(strTmpConfigPath)
				Catch ex As Exception
					strErrMessage = ex.Message
					Return False
				End Try
			End If
			Try
				' The old file is kept at the temporary path until the new one is saved; if
				' NewParameter fails, the method returns with the previous settings still there.
				File.Move(strConfigPath, strTmpConfigPath)
			Catch ex As Exception
				strErrMessage = ex.Message
				Return False
			End Try

			If NewParameter() = False Then
				Return False
			End If
			Try
				File.Delete(strTmpConfigPath)
			Catch ex As Exception
				strErrMessage = ex.Message
				Return False
			End Try
		End If
		Return True
	End Function

	''' <summary>
	''' Builds the whole document from scratch (declaration, configuration root, serialSettings,
	''' then one param per key in array order) and saves it over strConfigPath.
	''' </summary>
	Private Function NewParameter() As Boolean
		Dim xmlDOM As New XmlDocument
		Dim xmlDec As XmlDeclaration = xmlDOM.CreateXmlDeclaration("1.0", "UTF-8", Nothing)

		xmlDOM.AppendChild(xmlDec)
		xmlDOM.AppendChild(xmlDOM.CreateElement("configuration"))

		' The indexer returns the first child element with that name, here the root just appended.
		Dim xmlParent As XmlNode = xmlDOM("configuration")
		xmlParent.AppendChild(xmlDOM.CreateElement("serialSettings"))

		xmlParent = xmlDOM("configuration")("serialSettings")
		Dim xmlChild As XmlElement

		For i As Integer = 0 To valParamCount - 1
			xmlChild = xmlDOM.CreateElement("param")
			xmlChild.SetAttribute("key", aryKeyName(i))
			xmlChild.SetAttribute("value", aryValueData(i))
			xmlParent.AppendChild(xmlChild)
		Next

		Try
			xmlDOM.Save(strConfigPath)
		Catch ex As Exception
			strErrMessage = ex.Message
			Return False
		End Try
		Return True
	End Function

	''' <summary>
	''' Derives every path from the executing assembly's location or the user's desktop. For
	''' C:\App\Tool.exe, the config becomes C:\App\Tool.config, the temporary file
	''' C:\App\tmp.config, and the text file C:\App\Tool.txt.
	''' </summary>
	Public Sub New()
		Dim ExeAsm As System.Reflection.Assembly
		Dim strExeFolder As String
		Dim strDesktopFolder As String

		ExeAsm = Reflection.Assembly.GetExecutingAssembly()
		strExeFolder = Path.GetDirectoryName(ExeAsm.Location)
		strDesktopFolder = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

		strConfigPath = Path.ChangeExtension(ExeAsm.Location, ".config")
		' Joined with a backslash rather than Path.Combine, so the result assumes Windows path
		' separators.
		strTmpConfigPath = strExeFolder & "\tmp.config"
		strDataCsvPath = strDesktopFolder & "\FishAnalyzerData.csv"
		strImpCsvPath = strDesktopFolder & "\FishAnalyzerImp.csv"
		strTextPath = Path.ChangeExtension(ExeAsm.Location, ".txt")
	End Sub
End Class
