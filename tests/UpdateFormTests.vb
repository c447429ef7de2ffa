<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives UpdateForm as a user does, with the lsavsi stand-in and a units file of the test's own.
' Each test links to units of its own names, since a unit's state lives for the run.
Public Class UpdateFormTests
	Implements IDisposable

	''' <summary>
	''' xUnit makes a new instance of this class for each test, so every test gets a fresh form and
	''' folder, and Dispose removes both.
	''' </summary>
	Private ReadOnly Window As New UpdateForm()
	Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

	Public Sub New()
		Directory.CreateDirectory(Folder)
		' Show runs the form's load work, and DoEvents handles the waiting messages before a test
		' reads a control or presses a button.
		Window.Show()
		Application.DoEvents()
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		Window.Dispose()
		Environment.SetEnvironmentVariable("M4865_UNITS", Nothing)
		Directory.Delete(Folder, True)
	End Sub

	Private Sub UseUnits(ParamArray lines As String())
		Dim file = Path.Combine(Folder, "units.txt")
		IO.File.WriteAllLines(file, lines)
		' ReadList reads the file again on each find or link, so a later UseUnits call takes
		' effect at the next button press.
		Environment.SetEnvironmentVariable("M4865_UNITS", file)
	End Sub

	Private Shared Function Unit(name As String, dateCode As String) As String
		' Unit("a", "120412") gives "a, Fabrikam, 4865, SN-a, 120412, 2486500A117, 01.03": the
		' seven fields in the order ReadList expects, with revision 01.03.
		Return name & ", Fabrikam, 4865, SN-" & name & ", " & dateCode & ", 2486500A117, 01.03"
	End Function

	Private Sub Link(server As String)
		Window.combSrvrs.Text = server
		Window.cmdLink.PerformClick()
	End Sub

	' Presses OK on both warning boxes, as a user would, and programs the flash from a folder
	' that holds the given files.
	Private Sub ProgramFlash(ParamArray files As String())
		For Each name In files
			IO.File.WriteAllBytes(Path.Combine(Folder, name), New Byte() {})
		Next
		Environment.CurrentDirectory = Folder
		' A WinForms timer still ticks while a modal box runs its own message loop. Setting
		' DialogResult on each open form other than Window closes that box as OK.
		Dim timer As New Timer() With {.Interval = 100, .Enabled = True}
		AddHandler timer.Tick, Sub()
								   For Each box In Application.OpenForms.OfType(Of Form)().Where(Function(f) f IsNot Window).ToList()
									   box.DialogResult = DialogResult.OK
								   Next
							   End Sub
		Window.cmdLdFlash.PerformClick()
		' Disposed once the click returns, so no later tick closes a form another test opens.
		timer.Dispose()
	End Sub

	Private ReadOnly AllFiles As String() = {"M8013ABoot.bin", "M4865Relr04.bin", "M8065Blank.bin", "404.html", "501.html",
		"index.html", "config.html", "confirm.html", "reboot.html", "ICS-Logo.gif"}

	<Fact>
	Public Sub StartedFormShowsTitleAndDisablesFlash()
		Assert.Equal("Firmware Update Program for Fabrikam Model  4865", Window.txtModel.Text)
		Assert.False(Window.cmdLdFlash.Enabled)
	End Sub

	<Fact>
	Public Sub LinkToOlderUnitShowsIdAndMacAndOffersUpdate()
		UseUnits(Unit("old-unit", "120412"))
		Link("old-unit")
		Assert.Equal("Fabrikam, 4865, SN-old-unit, 120412" & vbCrLf & "Mac Address = 2486500A117", Window.txtSvrResp.Text)
		Assert.StartsWith("Current firmware needs updating", Window.txtResults.Text)
		Assert.True(Window.cmdLdFlash.Enabled)
	End Sub

	<Theory>
	<InlineData("130719", "Current firmware is already at date code  130719")>
	<InlineData("140226", "Current firmware is newer than date code  130719")>
	Public Sub LinkTellsUnitAtOrNewerThanDateCode(dateCode As String, verdict As String)
		UseUnits(Unit("unit-" & dateCode, dateCode))
		Link("unit-" & dateCode)
		Assert.StartsWith(verdict, Window.txtResults.Text)
	End Sub

	<Fact>
	Public Sub LinkErrors()
		UseUnits(Unit("known", "120412"))
		Link("")
		Assert.Equal("No server selected - Select server and Retry", Window.txtError.Text)
		' No line of the units file has this name, so initConfig returns -1.
		Link("169.254.48.65")
		Assert.StartsWith("InitConfig link error", Window.txtError.Text)
		Assert.Equal("", Window.txtSvrResp.Text)
		' The MAC field is empty, and Setting fails any read of an empty setting.
		UseUnits("no-mac, Fabrikam, 4865, SN-no-mac, 120412, , 01.03")
		Link("no-mac")
		Assert.StartsWith("Device MAC address read Error", Window.txtError.Text)
		lsavsi.mac_address(1, "2486500A117")
		Link("no-mac")
		Assert.True(Window.cmdLdFlash.Enabled)
	End Sub

	<Fact>
	Public Sub FindServersListsUnits()
		UseUnits(Unit("first", "120412"), Unit("second", "140226"))
		Window.cmdFindSrvrs.PerformClick()
		Assert.Equal({"first", "second"}, Window.combSrvrs.Items.Cast(Of String)())
		Assert.StartsWith("FindServers:  2 servers found", Window.txtResults.Text)
		UseUnits(Unit("only", "120412"))
		Window.cmdFindSrvrs.PerformClick()
		' A second find replaces the combo's items rather than adding to them, and selects the
		' only name.
		Assert.Equal({"only"}, Window.combSrvrs.Items.Cast(Of String)())
		Assert.Equal("only", Window.combSrvrs.Text)
	End Sub

	<Fact>
	Public Sub FindServersErrors()
		' An empty file gives ReadList an empty list, so findVXIserver reports a count of 0.
		UseUnits()
		Window.cmdFindSrvrs.PerformClick()
		Assert.Equal("No Servers found", Window.txtError.Text)
		' ReadAllLines throws on the missing file, ReadList returns Nothing, and findVXIserver
		' returns -1.
		Environment.SetEnvironmentVariable("M4865_UNITS", Path.Combine(Folder, "missing.txt"))
		Window.cmdFindSrvrs.PerformClick()
		Assert.StartsWith("Find Server Error", Window.txtError.Text)
	End Sub

	<Fact>
	Public Sub ReadIdShowsIdString()
		UseUnits(Unit("read-id", "120412"))
		Link("read-id")
		Window.txtSvrResp.Text = ""
		Window.cmdRdID.PerformClick()
		' idnReply ends the reply with Chr(0) and pads it with spaces to the buffer's length, so
		' only the start is compared.
		Assert.StartsWith("Fabrikam, 4865, SN-read-id, 120412" & Chr(0), Window.txtSvrResp.Text)
	End Sub

	<Fact>
	Public Sub UpdateWritesRevisionAndVerifiesIdString()
		UseUnits(Unit("update", "120412"))
		Link("update")
		ProgramFlash(AllFiles)
		Link("update")
		Link("update")
		Assert.Contains("the IDN string has been updated and verified", Window.txtResults.Text)
		' FillBuffer keeps the caller's length, so "01.04" comes back as seven characters, padded
		' with two spaces.
		Dim revision = "       "
		Assert.Equal(0, lsavsi.fw_revision(0, revision))
		Assert.Equal("01.04  ", revision)
	End Sub

	<Fact>
	Public Sub FailedWriteBackShowsErrorAndDoesNotReboot()
		' The serial field is empty, so the unit holds no serial number.
		UseUnits("no-serial, Fabrikam, 4865, , 120412, 2486500A117, 01.03")
		Link("no-serial")
		ProgramFlash(AllFiles)
		Link("no-serial")
		Assert.True(Window.txtError.Visible)
		Assert.StartsWith("Device serial number write Error", Window.txtError.Text)
	End Sub

	<Fact>
	Public Sub MissingFactoryImageStopsFlashAndWritesNoRevision()
		UseUnits(Unit("no-image", "120412"))
		Link("no-image")
		' ReadAllBytes fails on the withheld file, so flash_file returns -1 for that sector.
		ProgramFlash(AllFiles.Where(Function(f) f <> "M4865Relr04.bin").ToArray())
		Assert.StartsWith("Program space 0 Program Error", Window.txtError.Text)
		Link("no-image")
		Dim revision = "       "
		lsavsi.fw_revision(0, revision)
		' The revision is still the one from the units file.
		Assert.Equal("01.03  ", revision)
	End Sub

	<Fact>
	Public Sub ExitWhileUpdateIsHalfDoneStays()
		UseUnits(Unit("half-done", "120412"))
		Link("half-done")
		ProgramFlash(AllFiles)
		Window.cmdExit.PerformClick()
		Assert.StartsWith("UUT Update is not finished", Window.txtResults.Text)
		Assert.True(Window.Visible)
	End Sub
End Class
