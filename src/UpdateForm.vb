' Drives a step-by-step firmware update of a networked unit under test from one form, using
' external link, flash and configuration calls. UpdateState sequences the steps across repeated
' Create Link presses. The first link reads the ID string and MAC address, Program Flash writes
' the images and reboots, the second link writes revision, MAC and serial number and reboots
' again, and the third link checks the result. Every device call reports through the shared
' ErrorCode field, which callers test after helper methods return. MsgSentFlg tells a timer
' whether any traffic went out since its last tick.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class UpdateForm
	Inherits System.Windows.Forms.Form
	Const winPictureBox As Integer = 2016002
	Const winCommandButton As Integer = 2007557

	'**************************************************************************
	' VB Module for 4865 Update Program
	' V1: Main form creation using the 8065A module as a template
	'**************************************************************************

	Public ThisModel As String
	Dim CmdStr As String
	''' <summary>
	''' Blank 100-character buffer handed to calls that write text back into it; it is set in
	''' UpdateForm_Load, which must run before any of those calls.
	''' </summary>
	Dim SPACE100S As String
	Public Linknum As Integer
	''' <summary>
	''' Names of the web files flashed after the firmware; only indices 0 through HFileCnt - 1 are
	''' joined into the list.
	''' </summary>
	Dim HTMLFiles(10) As String
	Dim HFileCnt As Short
	Public NewIDN As String ' The IDN$ string to be programmed into the UUT.
	Public macaddr As String
	Public OldIDN As String
	Public SNstring As String
	''' <summary>
	''' Update step: 0 before the first read, 1 after the check, 2 after flashing, 3 after the
	''' revision write and reboot. Left unset, it still compares equal to 0 under late binding.
	''' </summary>
	Public UpdateState As Object

	Public Company As String
	Public SerNum As String
	Dim server As String
	''' <summary>
	''' Link handles; 0 means no link is open, and the timer and teardown code test for that.
	''' </summary>
	Public budlink As Integer
	Public udlink As Integer
	Public NewLine As Object
	Public CurRev As String
	Public Instring As String
	Public ChgFlg As Object
	''' <summary>
	''' Set to 1 after device traffic, so the next Timer2 tick skips its own poll and clears the
	''' flag.
	''' </summary>
	Public MsgSentFlg As Object
	''' <summary>
	''' Most calls here return 0 on success; initConfig is the exception and succeeds with 1.
	''' </summary>
	Public ErrorCode As Short

	''' <summary>
	''' findVXIserver with index 0 returns the server count and fills the buffer with the first
	''' entry. Each later index fetches the next entry into the same buffer.
	''' </summary>
	Private Sub cmdFindSrvrs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFindSrvrs.Click
		Dim NumSvrs As Short
		Dim indx As Object
		txtError.Visible = False
		txtError.Refresh()
		txtSvrResp.Text = ""
		txtSvrResp.Refresh()
		txtResults.Text = "FindServers: Wait while looking for VXI-11 Interfaces"
		txtResults.Refresh()

		server = SPACE100S
        '3/2/00 fix: increase timeout to 20 sec in lsavsi.bas
		'the LAN interface card is not plugged in or is malfunctioning.
		NumSvrs = findVXIserver(0, server)
		If NumSvrs = -1 Then 'error talking to the card
			txtError.Text = "Find Server Error" & Str(NumSvrs) & " - Retry"
			txtError.Visible = True
			Beep()
		ElseIf NumSvrs = 0 Then 'no servers found
			txtError.Text = "No Servers found"
			txtError.Visible = True
			Beep()
		Else
			combSrvrs.Items.Clear()
			' The buffer is inserted before the next fetch, and the last pass exits before
			' fetching. With NumSvrs = 3 the sequence is insert, fetch 1, insert, fetch 2, insert,
			' exit.
			For	indx = 1 To NumSvrs
                combSrvrs.Items.Insert(indx - 1, server)
				If indx = NumSvrs Then
					If NumSvrs = 1 Then
						txtResults.Text = "FindServers: " & Str(NumSvrs) & " server found"
                        ' Only a single result is preselected; with several, the user must pick
                        ' one.
                        combSrvrs.Text = VB6.GetItemString(combSrvrs, 0)
                    Else
						txtResults.Text = "FindServers: " & Str(NumSvrs) & " servers found"
					End If
					txtResults.Text = txtResults.Text & NewLine & "Select a server and press Create Link"
					Exit For
				End If
				ErrorCode = findVXIserver(indx, server)
				If ErrorCode = -1 Then
					txtError.Text = "Find Server Fetch Error" & Str(ErrorCode) & " Unable to find expected number of servers"
					txtError.Visible = True
					Beep()
					Exit For
				End If
			Next indx
		End If
		' Enabled on every outcome, so a typed server name can still be linked.
		cmdLink.Enabled = True
	End Sub

    ''' <summary>
    ''' The three images are written in a fixed order, and any failure stops before the later steps.
    ''' UpdateState becomes 2 only after the web files also succeed.
    ''' </summary>
    Private Sub cmdLdFlash_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLdFlash.Click
        Dim I As Short
        Dim flstring As String
        Dim box1 As Object

        box1 = MsgBox("This process will replace all 4865A program files.  Any interruption or power failure during the process may damage your unit", MsgBoxStyle.OKCancel, "WARNING!")
        If box1 = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        box1 = MsgBox("You will have to relink twice to the UUT to successfully complete the update process", MsgBoxStyle.OKCancel, "Manual Re-linking Required!")
        If box1 = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        txtResults.Text = "Programming Boot Sector"
        txtResults.Refresh()
        ErrorCode = flash_file(-1, "M8013ABoot.bin")
        If ErrorCode Then
            txtError.Text = "Boot Block Program Error" & Str(ErrorCode) & "  M8013ABoot.bin file missing or not accessable"
            txtError.Visible = True
            Beep()
            Exit Sub
        End If

        txtResults.Text = "Programming Factory Code Sector with firmware revision 04"
        txtResults.Refresh()
        ErrorCode = flash_file(100, "M4865Relr04.bin")
        If ErrorCode Then
            txtError.Text = "Program space 0 Program Error" & Str(ErrorCode) & " M4865Relr04.bin file missing or not accessable"
            txtError.Visible = True
            Beep()
            Exit Sub
        End If

        txtResults.Text = "Clearing User Program Sector"
        txtResults.Refresh()
        ErrorCode = flash_file(101, "M8065Blank.bin")
        If ErrorCode Then
            txtError.Text = "Program space 1 Program Error" & Str(ErrorCode) & "M8065Blank.bin file missing or not accessable"
            txtError.Visible = True
            Beep()
            Exit Sub
        End If

        txtResults.Text = "UUT Firmware sucessfully programmed - starting HTML file load"
        txtResults.Refresh()
        Tdelay(1)

        txtResults.Text = "Loading factory HTML pages into flash"
        txtResults.Refresh()

        flstring = ""
        ' Joins the names with colons and no trailing colon, because the loop exits before
        ' appending a separator after index HFileCnt - 1. With seven names the result is
        ' "404.html:501.html:index.html:config.html:confirm.html:reboot.html:ICS-Logo.gif".
        For I = 0 To HFileCnt
            flstring = flstring & HTMLFiles(I)
            If I = HFileCnt - 1 Then Exit For
            flstring = flstring & ":"
        Next I

        ' The list is null-terminated, matching how strings are passed to the other device calls
        ' here.
        flstring = flstring & Chr(0)

        ErrorCode = flash_websvc(flstring)
        If ErrorCode Then
            txtResults.Text = ""
            txtError.Text = "Webservice flash save error" & Str(ErrorCode) & " - Retry"
            txtError.Visible = True
            Beep()
            cmdReboot.Enabled = False
            Exit Sub
        End If

        UpdateState = 2

        txtResults.Text = txtResults.Text + NewLine + "UUT firmware sucessfully updated."
        txtResults.Text = txtResults.Text + NewLine + "Rebooting the UUT now."
        txtResults.Text = txtResults.Text + NewLine + "When the unit is ready, you have to Find and relink to the UUT to finish the update process."
        txtResults.Text = txtResults.Text + NewLine + "DO NOT EXIT THIS PROGRAM"

        Tdelay(1)
        ' Reuses the Reboot handler so that commit, reboot and the control reset happen just as on
        ' a button press.
        cmdReboot_Click(cmdReboot, New System.EventArgs())

    End Sub

    ''' <summary>
    ''' Each press tears down any earlier link and opens a new one. It then takes the branch for
    ''' UpdateState: first check in state 0, revision write in state 2, verification in state 3.
    ''' </summary>
    Private Sub cmdLink_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLink.Click
        Dim indx As Object
        Dim pos As Object
        Dim updtcode As Object
        Dim SetupFrame As Object

		txtError.Visible = False
		If udlink <> 0 Then 'previous link value
			destroy_link(udlink)
			SetupFrame.Visible = False
			udlink = 0
		End If
		If budlink <> 0 Then
			destroy_link(budlink)
			budlink = 0
		End If
		disconnectEth488()

		server = combSrvrs.Text
		If server = "" Then
			txtError.Text = "No server selected - Select server and Retry"
			txtError.Visible = True
			Beep()
			Exit Sub
		End If

		' The server name is passed null-terminated. The trailing null also stays in the text
		' shown in the next message.
		server = server & Chr(0)
        ErrorCode = initConfig(server)


        If ErrorCode <> 1 Then 'Error opening link
            txtResults.Text = ""
            txtError.Text = "InitConfig link error" & Str(ErrorCode) & " - Retry"
            txtError.Visible = True
            Beep()
            Exit Sub
        End If

        txtResults.Text = "Link created to server " & server

        'query the device for the Serial Number and Model Number -
        Instring = SPACE100S
        ErrorCode = idnReply(Instring)
        If ErrorCode <> 0 Then
            txtError.Text = "Read ID string error" & Str(ErrorCode) & " - Retry or Relink"
            txtError.Visible = True
            Beep()
            Exit Sub
        End If
        'clean up string
        pos = InStr(Instring, Chr(0))
        ' The reply fills the 100-space buffer, so it is cut just before the first null.
        Instring = Strings.Left(Instring, pos - 1)
        txtSvrResp.Text = Instring
        txtSvrResp.Refresh()

        'if first time thru, verify current firmware and get serial number
        If (UpdateState = 0) And (OldIDN <> Instring) Then
            UpdateState = 1
            OldIDN = Instring
            Dim CommaPos As Object
            Dim Length As Object

            ' Each pass removes one field plus the character after its comma. For "X, M, S, R,
            ' 120101", pass 1 takes Company "X", pass 3 takes SerNum "S", and after pass 4 only
            ' "120101" is left. With fewer than four commas, the later passes change nothing.
            For indx = 1 To 4
                Length = Len(Instring)
                CommaPos = InStr(Instring, ",")
                If CommaPos <> 0 Then
                    If indx = 1 Then
                        Company = Strings.Left(Instring, CommaPos - 1)
                    End If
                    If indx = 3 Then
                        SerNum = Strings.Left(Instring, CommaPos - 1)
                    End If
                    Instring = Mid(Instring, CommaPos + 2, Length - CommaPos + 1)
                End If

            Next indx

            ' Get the MAC address code of the UUT
            macaddr = "           "
            ErrorCode = mac_address(0, macaddr)
            If ErrorCode <> 0 Then
                txtError.Text = "Device MAC address read Error" & Str(ErrorCode)
                txtError.Visible = True
                Beep()
                txtResults.Text = "Unable to update unit without a MAC Address"
                ' Cleared so that the next link reads the MAC address again.
                UpdateState = 0
                OldIDN = ""
                Exit Sub
            End If
            txtSvrResp.Text = txtSvrResp.Text + NewLine + "Mac Address = " + macaddr
            txtSvrResp.Refresh()


            Dim instr1 As Object
            ' Val reads the leading number of the text left after the fourth comma. A non-numeric
            ' field gives 0, which counts as older than the threshold.
            instr1 = Val(Instring)
            updtcode = Val("130719")

            If updtcode > instr1 Then
                UpdateState = 1
                txtResults.Text = "Current firmware needs updating"
                txtResults.Text = txtResults.Text + NewLine + "Press Program Flash Button to update your unit"
                cmdLdFlash.Enabled = True
            ElseIf updtcode = instr1 Then
                txtResults.Text = "Current firmware is already at date code " & Str(updtcode)
                txtResults.Text = txtResults.Text + NewLine + "Press Exit to end this program"
                cmdLdFlash.Enabled = True
            Else
                txtResults.Text = "Current firmware is newer than date code " & Str(updtcode)
                txtResults.Text = txtResults.Text + NewLine + "Press Exit to end this program"
            End If

            Exit Sub
        End If

        If UpdateState = 2 Then
            ' cmdWrtRev reports failure only through ErrorCode, so the check must come right after
            ' the call.
            cmdWrtRev()
            If ErrorCode <> 0 Then Exit Sub
            txtResults.Text = txtResults.Text + NewLine + "Rebooting the unit now. Wait for the RDY LED to come back on or blink."
            txtResults.Text = txtResults.Text + NewLine + "Find and relink to the unit to complete the update process."
            Tdelay(1)
            cmdReboot_Click(cmdReboot, New System.EventArgs())
            If ErrorCode <> 0 Then Exit Sub


            ' Set after a good reboot request because the link is gone. The next Create Link runs the
            ' verification. A failed write or reboot keeps state 2, so the next link writes again.
            UpdateState = 3
            Exit Sub
        End If

        If UpdateState = 3 Then
            ' Reset first, so a failed verification returns to the first-time path on the next
            ' link.
            UpdateState = 0
            Instring = SPACE100S
            ErrorCode = idnReply(Instring)
            If ErrorCode <> 0 Then
                txtError.Text = "Read ID string error" & Str(ErrorCode) & " - Retry or Relink"
                txtError.Visible = True
                Beep()
                Exit Sub
            End If
            'make sure the unit has been updated
            'clean up string
            pos = InStr(Instring, Chr(0))
            Instring = Strings.Left(Instring, pos - 1)

            ' NewIDN is the reply recorded by cmdWrtRev just before the reboot, so a match shows
            ' the written fields survived it.
            If Instring <> NewIDN Then
                txtError.Text = "IDN String not correct"
                txtError.Visible = True
                Beep()
                txtResults.Text = "NewIDN$ = " & NewIDN
                txtResults.Text = txtResults.Text + NewLine + "Instring$= " + Instring
                Exit Sub
            Else
                txtSvrResp.Text = Instring
            End If

            Dim tempstr As String
            tempstr = "           "
            ' The return code of this read is not checked. The buffer is compared directly with
            ' the MAC saved in state 0.
            ErrorCode = mac_address(0, tempstr)
            If tempstr <> macaddr Then
                txtError.Text = "MAC Address not correct"
                txtError.Visible = True
                Beep()
                txtResults.Text = "macaddr$ = " & macaddr
                txtResults.Text = txtResults.Text + NewLine + "Instring$= " + Instring
                Exit Sub
            Else
                txtSvrResp.Text = txtSvrResp.Text + NewLine + "Mac Address = " + macaddr
                txtSvrResp.Refresh()
            End If

            txtResults.Text = "The unit has been reprogrammed and " + NewLine + "the IDN string has been updated and verified."
            txtResults.Text = txtResults.Text + NewLine + "You may now exit this program."
        End If


    End Sub

    ''' <summary>
    ''' Shows the raw reply buffer without trimming at the null; ErrorCode is set but not displayed.
    ''' </summary>
    Private Sub cmdRdID_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRdID.Click
		txtError.Visible = False
		Instring = SPACE100S
        ErrorCode = idnReply(Instring)
        txtResults.Text = Instring
        txtSvrResp.Text = Instring

    End Sub

    ''' <summary>
    ''' Changes are committed before the reboot; a failure in either call leaves every control as it
    ''' was. On success the link is dropped and the handles are zeroed without destroy_link.
    ''' </summary>
    Private Sub cmdReboot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReboot.Click

        txtError.Visible = False

        ErrorCode = commit_config()
        If ErrorCode <> 0 Then
            txtError.Text = "Device failed to save changes, Error" & Str(ErrorCode)
            txtError.Visible = True
            Beep()
            Exit Sub
        End If

        txtResults.Text = "Changes saved"
        txtResults.Refresh()

        ErrorCode = reboot()
        If ErrorCode <> 0 Then
            txtError.Text = "Device failed to reboot, Error" & Str(ErrorCode)
            txtError.Visible = True
            Beep()
            Exit Sub
        End If

        txtResults.Text = "Changes saved" + NewLine + "Please wait while UUT reboots"
        txtResults.Text = txtResults.Text + NewLine + "You will have to Find and relink to the UUT when the UUT RDY LED is on or blinks"
        txtResults.Refresh()

        'fall thru to set everything back to init state if reboot is good
        disconnectEth488()

        ChgFlg = 0
        cmdLink.Enabled = True
        cmdLdFlash.Enabled = False
        cmdReboot.Enabled = False
        cmdExit.Enabled = True
        txtSvrResp.Text = ""
        txtSvrResp.Refresh()

        udlink = 0
        budlink = 0

    End Sub

    ''' <summary>
    ''' Reads the current revision, writes it back with its minor part replaced, rewrites the MAC
    ''' and serial number, then records the new ID reply in NewIDN. Any failure exits with ErrorCode
    ''' nonzero for cmdLink_Click to test.
    ''' </summary>
    Private Sub cmdWrtRev()

        Dim pos As Object


        txtResults.Text = "Updating Revision level"
        txtResults.Refresh()

        Tdelay(1)

        CurRev = "       "
        ErrorCode = fw_revision(0, CurRev)
        MsgSentFlg = 1
        If ErrorCode <> 0 Then
            txtError.Text = "FW_Revision failed read, Error" & Str(ErrorCode) & " - Retry"
            txtError.Visible = True
            Beep()
            Exit Sub
        End If
        Const updatecode As String = "00.04"
        ' Keeps the first two characters of the current revision and appends ".04" taken from
        ' updatecode; for example "01.03" becomes "01.04".
        Dim NewCode As String = Strings.Left(CurRev, 2) & Mid(updatecode, 3, 3)
        ErrorCode = fw_revision(1, NewCode)
        If ErrorCode <> 0 Then
            txtError.Text = "Device revision write Error" & Str(ErrorCode)
            txtError.Visible = True
            Beep()
            Exit Sub
        End If

        ' This should bump the minor rev to the next higher number by bumping ".03" to ".04"

        txtResults.Text = "Revision " + NewCode + " sucessfully written to UUT"

        ErrorCode = mac_address(1, macaddr)
        If ErrorCode <> 0 Then
            txtError.Text = "Device mac number write Error" & Str(ErrorCode)
            txtError.Visible = True
            Beep()
            Exit Sub
        End If


        ' SerNum is the third comma field parsed on the first link; it is empty if that link never
        ' parsed an ID string.
        ErrorCode = serial_number(1, SerNum)
        If ErrorCode <> 0 Then
            txtError.Text = "Device serial number write Error" & Str(ErrorCode)
            txtError.Visible = True
            Beep()
            Exit Sub
        End If

        Instring = SPACE100S
        ErrorCode = idnReply(Instring)
        If ErrorCode <> 0 Then
            txtError.Text = "Read ID string error" & Str(ErrorCode) & " - Retry or Relink"
            txtError.Visible = True
            Beep()
            Exit Sub
        End If
        'clean up string
        pos = InStr(Instring, Chr(0))
        Instring = Strings.Left(Instring, pos - 1)
        txtSvrResp.Text = Instring
        'save the ID$ string
        NewIDN = Instring
        ChgFlg = 1

        MsgSentFlg = 1

    End Sub
	''' <summary>
	''' Any edit or selection in the server box enables Create Link again.
	''' </summary>
	Private Sub combSrvrs_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles combSrvrs.TextChanged
		cmdLink.Enabled = True
	End Sub

	Private Sub combSrvrs_DataChanged()
		cmdLink.Enabled = True
	End Sub

    ''' <summary>
    ''' Opens the same help file as cmdHelp_Click.
    ''' </summary>
    Private Sub UpdateForm_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.DoubleClick
        Dim pathtogo As String
        Dim spcptr As Short
        pathtogo = System.Windows.Forms.Application.StartupPath
        ' if 'bin' is in the path, then we are running from the debug directory - adjust path
        If InStr(pathtogo, "bin") Then
            spcptr = InStr(pathtogo, "bin")
            ' Cuts the path just before the separator in front of the first "bin". For
            ' "C:\app\bin\Debug", spcptr is 8 and the result is "C:\app". Any "bin" inside a
            ' folder name also matches.
            pathtogo = Mid(pathtogo, 1, spcptr - 2)
        End If
        System.Diagnostics.Process.Start(pathtogo + "\4865_update_help.chm")


    End Sub

    Private Sub Tdelay(ByRef delaytime As Object)

        Dim starttime As Object

        starttime = VB.Timer()
        ' Busy-waits on VB.Timer (seconds since midnight). The form does not process messages
        ' during the wait, which is why Refresh is called before each delay. The timer restarts at
        ' zero at midnight, which also ends the wait.
        Do Until VB.Timer() >= starttime + delaytime Or VB.Timer() < starttime
        Loop

    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Dim SetupFrame As Object


        ' Exit is refused while the unit sits between a reboot and its required relink, so the
        ' later steps cannot be abandoned midway.
        If (UpdateState = 2) Or (UpdateState = 3) Then
            Beep()
            txtResults.Text = "UUT Update is not finished"
            txtResults.Text = txtResults.Text + NewLine + "Find and Relink to UUT when RDY LED is on or blinks"
            txtResults.Refresh()
            Exit Sub
        End If

		txtError.Visible = False
		If udlink <> 0 Then 'previous link value
			destroy_link(udlink)
			udlink = 0
			SetupFrame.Visible = False
		End If
		If budlink <> 0 Then
			destroy_link(budlink)
			budlink = 0
		End If
		disconnectEth488()
		End 'halts the program and closes all files
	End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        Dim pathtogo As String
        Dim spcptr As Short
        pathtogo = System.Windows.Forms.Application.StartupPath
        ' if 'bin' is in the path, then we are running from the debug directory - adjust path
        If InStr(pathtogo, "bin") Then
            spcptr = InStr(pathtogo, "bin")
            pathtogo = Mid(pathtogo, 1, spcptr - 2)
        End If
        System.Diagnostics.Process.Start(pathtogo + "\4865_update_help.chm")
    End Sub

    ''' <summary>
    ''' Sets the shared buffers and the line separator before any button can use them, and seeds the
    ''' server list with a default entry.
    ''' </summary>
    Private Sub UpdateForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim Rev As String

        Rev = "Revised 09-05-21"
        HTMLFiles(0) = "404.html"
        HTMLFiles(1) = "501.html"
        HTMLFiles(2) = "index.html"
        HTMLFiles(3) = "config.html"
        HTMLFiles(4) = "confirm.html"
        HTMLFiles(5) = "reboot.html"
        HTMLFiles(6) = "ICS-Logo.gif"
        ' Must equal the number of filled HTMLFiles entries, because cmdLdFlash_Click joins
        ' indices 0 through HFileCnt - 1.
        HFileCnt = 7

		OldIDN = ""
		SNstring = ""

		cmdLink.Enabled = True
		cmdLdFlash.Enabled = False
		cmdReboot.Enabled = False
		cmdExit.Enabled = True
        combSrvrs.Items.Insert(0, "169.254.48.65")

        SPACE100S = Space(100)
		' NewLine is used to build the multi-line messages in every text box.
		NewLine = vbCrLf
		txtModel.Text = "Firmware Update Program for Fabrikam Model " & Str(4865)
		txtRev.Text = Rev
        txtError.Text = ""
        txtResults.Text = ""
        txtResults.Enabled = True
        txtError.Enabled = False

	End Sub

	Private Sub txtAddr_Change()
		Dim SaveButton As Object
		SaveButton.Enabled = True
	End Sub

	''' <summary>
	''' Polls only when no other traffic went out since the last tick. On the main link it calls
	''' device_lock with 3000 and unlocks if that returns 0; otherwise, on the other link, it
	''' queries bus status. The flag is cleared every tick.
	''' </summary>
	Private Sub Timer2_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer2.Tick
		Dim allstate As Integer
		If MsgSentFlg = 0 Then
			If udlink <> 0 Then
				ErrorCode = device_lock(udlink, 1, 3000)
				If ErrorCode = 0 Then
					ErrorCode = device_unlock(udlink)
				End If
			ElseIf budlink <> 0 Then
                ErrorCode = queryBusStatus(budlink, 1, allstate)
            End If
        End If
        MsgSentFlg = 0
    End Sub
End Class
