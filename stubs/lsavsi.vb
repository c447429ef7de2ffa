' Stand-in for the 4865 unit's VXI-11 configuration library (lsavsi.bas) together with the
' units that it talks to; neither can be had. It opens no network connection: the units are
' the lines of units.txt next to the program, or of the file that the environment variable
' M4865_UNITS names. A unit's state lives in memory for the run. Calls that fill a reply do
' so in the caller's buffer, keeping its length. Errors are -1.
Friend Module lsavsi
	Private Const SerialField As Integer = 0, MacField As Integer = 1, RevisionField As Integer = 2

	Private Class Unit
		Public Company, Model, DateCode As String
		Public Settings As String() ' serial, MAC address and firmware revision as written
		Public Saved As String() ' the same, as last committed
		Public Sectors As New Dictionary(Of Integer, Byte())
		Public WebPages As New Dictionary(Of String, Byte())
	End Class

	Private ReadOnly Units As New Dictionary(Of String, Unit)
	Private Linked As Unit

	' One unit a line: name, company, model, serial, date code, MAC address, firmware revision.
	Private Function ReadList() As String()()
		Dim path As String = Environment.GetEnvironmentVariable("M4865_UNITS")
		If String.IsNullOrEmpty(path) Then path = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "units.txt")
		Dim lines As String()
		Try
			lines = File.ReadAllLines(path)
		Catch ex As Exception
			Return Nothing
		End Try
		Dim list = (From line In lines Where line.Trim() <> "" AndAlso Not line.StartsWith("#")
					Select line.Split(","c).Select(Function(field) field.Trim()).ToArray()).ToArray()
		If list.Any(Function(fields) fields.Length < 7) Then Return Nothing
		Return list
	End Function

	Private Sub FillBuffer(ByRef buffer As String, ByVal value As String)
		buffer = value.PadRight(buffer.Length).Substring(0, buffer.Length)
	End Sub

	' Index 0 returns how many units the list holds and gives the first one's name; index n
	' gives the next one's and returns 0.
	Public Function findVXIserver(ByVal index As Integer, ByRef name As String) As Integer
		Dim list = ReadList()
		If list Is Nothing OrElse (index > 0 AndAlso index >= list.Length) Then Return -1
		If list.Length > 0 Then name = list(index)(0)
		Return If(index = 0, list.Length, 0)
	End Function

	' Links to the unit named before the NUL; returns 1 on success.
	Public Function initConfig(ByVal server As String) As Integer
		Dim name As String = server.Split(Chr(0))(0)
		Linked = Nothing
		If Not Units.ContainsKey(name) Then
			Dim list = ReadList()
			Dim fields = list?.FirstOrDefault(Function(f) f(0) = name)
			If fields Is Nothing Then Return -1
			Dim settings = New String() {fields(3), fields(5), fields(6)}
			Units(name) = New Unit With {.Company = fields(1), .Model = fields(2), .DateCode = fields(4),
				.Settings = settings, .Saved = CType(settings.Clone(), String())}
		End If
		Linked = Units(name)
		Return 1
	End Function

	Public Function idnReply(ByRef reply As String) As Integer
		If Linked Is Nothing Then Return -1
		FillBuffer(reply, String.Join(", ", Linked.Company, Linked.Model, Linked.Settings(SerialField), Linked.DateCode) & Chr(0))
		Return 0
	End Function

	' Mode 0 reads the setting into the buffer; mode 1 writes the value to the unit. A unit
	' holds no empty setting: reading an unset one fails, and so does writing an empty value.
	Private Function Setting(ByVal field As Integer, ByVal mode As Integer, ByRef value As String) As Integer
		If Linked Is Nothing Then Return -1
		If mode = 0 Then
			If Linked.Settings(field) = "" Then Return -1
			FillBuffer(value, Linked.Settings(field))
		ElseIf value.Trim(" "c, Chr(0)) = "" Then
			Return -1
		Else
			Linked.Settings(field) = value.TrimEnd(" "c, Chr(0))
		End If
		Return 0
	End Function

	Public Function mac_address(ByVal mode As Integer, ByRef address As String) As Integer
		Return Setting(MacField, mode, address)
	End Function

	Public Function fw_revision(ByVal mode As Integer, ByRef revision As String) As Integer
		Return Setting(RevisionField, mode, revision)
	End Function

	Public Function serial_number(ByVal mode As Integer, ByRef serial As String) As Integer
		Return Setting(SerialField, mode, serial)
	End Function

	' Sector -1 is the boot block, 100 the factory code and 101 the user program.
	Public Function flash_file(ByVal sector As Integer, ByVal fileName As String) As Integer
		If Linked Is Nothing Then Return -1
		Try
			Linked.Sectors(sector) = File.ReadAllBytes(fileName)
		Catch ex As Exception
			Return -1
		End Try
		Return 0
	End Function

	' Takes a ':'-separated, NUL-ended list of files as the unit's web pages.
	Public Function flash_websvc(ByVal fileList As String) As Integer
		If Linked Is Nothing Then Return -1
		Dim pages As New Dictionary(Of String, Byte())
		Try
			For Each fileName In fileList.Split(Chr(0))(0).Split(":"c)
				pages(fileName) = File.ReadAllBytes(fileName)
			Next
		Catch ex As Exception
			Return -1
		End Try
		Linked.WebPages = pages
		Return 0
	End Function

	Public Function commit_config() As Integer
		If Linked Is Nothing Then Return -1
		Linked.Saved = CType(Linked.Settings.Clone(), String())
		Return 0
	End Function

	' Restarts the unit from its saved settings and ends the link.
	Public Function reboot() As Integer
		If Linked Is Nothing Then Return -1
		Linked.Settings = CType(Linked.Saved.Clone(), String())
		Linked = Nothing
		Return 0
	End Function

	Public Function disconnectEth488() As Integer
		If Linked Is Nothing Then Return -1
		Linked = Nothing
		Return 0
	End Function

	' initConfig makes the link and no handles are handed out, so every handle is an error.
	Public Function destroy_link(ByVal handle As Integer) As Integer
		Return -1
	End Function

	Public Function device_lock(ByVal handle As Integer, ByVal flags As Integer, ByVal timeout As Integer) As Integer
		Return -1
	End Function

	Public Function device_unlock(ByVal handle As Integer) As Integer
		Return -1
	End Function

	Public Function queryBusStatus(ByVal handle As Integer, ByVal request As Integer, ByRef status As Integer) As Integer
		Return -1
	End Function
End Module
