' Fills a text box on load with the program's version, registration details, platform, OS, data
' and program paths, and selected registry values, then lets the user copy that text to the
' clipboard for support. The form reads shared values such as registered, InstallType, regName,
' regCode, dataPath and AppPath but never sets them. Copying reads txtInfo, so it gives the full
' report only after the load handler has built it. Each handler sends its exceptions to ShowError,
' tagged with its own name.
Option Strict On
Option Explicit On
Imports CommonMod
Imports Microsoft.Win32

Friend Class frmAbout

	''' <summary>
	''' Closing is the only action here, and any exception goes to ShowError instead of escaping the
	''' event.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Try

			Me.Close()

		Catch ex As System.Exception
			ShowError(ex, "cmdOK_Click")
		End Try

	End Sub

    Private Sub frmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try

            Me.Text = "About InfoSafe Plus"
            Me.lblTitle.Text = "InfoSafe Plus"

            Me.lblCopyright.Text = "Copyright " & Chr(169) & " 2001-2010, QuareNo, LLC."

            Me.txtInfo.Text = "Application: InfoSafe Plus" & vbCrLf

            Me.txtInfo.Text &= "Version: 6.5.1" & vbCrLf

            ' InstallType picks the label shown before regName: "BB" gives "Device PIN:", and any
            ' other code, including "Win", falls to the plain "Name:" label.
            If registered = True Then
                Select Case InstallType
                    Case "WM"
                        Me.txtInfo.Text &= "Device Owner Name: " & regName & vbCrLf
                    Case "Palm"
                        Me.txtInfo.Text &= "Palm Hotsync ID: " & regName & vbCrLf
                    Case "BB"
                        Me.txtInfo.Text &= "Device PIN: " & regName & vbCrLf
                    Case Else
                        Me.txtInfo.Text &= "Name: " & regName & vbCrLf
                End Select

                Me.txtInfo.Text &= "Registration Code: " & regCode & vbCrLf
            Else
                Me.txtInfo.Text &= "** UNREGISTERED VERSION **" & vbCrLf
            End If

            ' The platform line uses the same InstallType codes, but here "Win" has its own text,
            ' and an empty or unlisted code reports Unknown.
            If InstallType = "Palm" Then
                Me.txtInfo.Text &= "Platform: Windows PC and Palm OS" & vbCrLf
            ElseIf InstallType = "WM" Then
                Me.txtInfo.Text &= "Platform: Windows PC and Windows Mobile" & vbCrLf
            ElseIf InstallType = "BB" Then
                Me.txtInfo.Text &= "Platform: Windows PC and Blackberry" & vbCrLf
            ElseIf InstallType = "Win" Then
                Me.txtInfo.Text &= "Platform: Windows PC Only" & vbCrLf
            Else
                Me.txtInfo.Text &= "Platform: Unknown" & vbCrLf
            End If

            ' The second vbCrLf leaves a blank line that separates this group from the path lines.
            Me.txtInfo.Text &= "OS: " & My.Computer.Info.OSFullName & vbCrLf & vbCrLf

            Me.txtInfo.Text &= "Data Path: " & dataPath & vbCrLf
            Me.txtInfo.Text &= "Program Path: " & AppPath & vbCrLf & vbCrLf

            ' OpenSubKey opens the key read-only and returns Nothing when it is absent, so the
            ' block is skipped. Because GetValue falls back to "", a missing value still prints
            ' its label with empty text.
            Dim myKey As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\QuareNo\InfoSafe")
            If Not myKey Is Nothing Then
                Me.txtInfo.Text &= "HKLM\app_path: " & CStr(myKey.GetValue("app_path", "")) & vbCrLf
                Me.txtInfo.Text &= "HKLM\install_date: " & CStr(myKey.GetValue("install_date", "")) & vbCrLf
                Me.txtInfo.Text &= "HKLM\install_type: " & CStr(myKey.GetValue("install_type", "")) & vbCrLf
                myKey.Close()
            End If

            ' The same subkey is then read from the current user's hive, reusing myKey after the
            ' machine key has been closed.
            myKey = Registry.CurrentUser.OpenSubKey("Software\QuareNo\InfoSafe")
            If Not myKey Is Nothing Then
                Me.txtInfo.Text &= "HKCU\install_date: " & CStr(myKey.GetValue("install_date", "")) & vbCrLf
                Me.txtInfo.Text &= "HKCU\install_type: " & CStr(myKey.GetValue("install_type", "")) & vbCrLf
                myKey.Close()
            End If

            ' The DSN line is only looked for on Palm installs. MakeDSN keeps DBQ in the DSN's own
            ' key; "ODBC Data Sources" holds only its name.
            If InstallType = "Palm" Then
                myKey = Registry.CurrentUser.OpenSubKey("Software\ODBC\ODBC.INI\InfoSafePlus")
                If Not myKey Is Nothing Then
                    Me.txtInfo.Text &= "ODBC DSN File: " & myKey.GetValue("DBQ").ToString & vbCrLf
                    myKey.Close()
                End If
            End If

            ' A start of 0 with length 0 leaves nothing selected and puts the caret at the top of
            ' the text.
            txtInfo.SelectionStart = 0
            txtInfo.SelectionLength = 0

        Catch ex As System.Exception
            ShowError(ex, "frmAbout_Load")
        End Try

    End Sub

    ''' <summary>
    ''' Copies the whole txtInfo text; the confirmation box shows after either attempt has
    ''' copied. When the retry fails too, its error is shown instead.
    ''' </summary>
    Private Sub btnCopyInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyInfo.Click
        Try
            ' If either Clear or SetText throws, control moves to the retry below.
            My.Computer.Clipboard.Clear()
            My.Computer.Clipboard.SetText(txtInfo.Text)
        Catch ex As Exception
            ' Retry with a leading notice.
            Try
                My.Computer.Clipboard.SetText("Unable to copy error information." & vbCrLf & vbCrLf & txtInfo.Text)
            Catch retryEx As Exception
                ShowError(retryEx, "btnCopyInfo_Click")
                Exit Sub
            End Try
        End Try
        ' MsgBox is modal, so the form waits here until the user closes the box.
        MsgBox("Program information has been copied to the clipboard." & vbCrLf & vbCrLf & "To send this information to support, do a Paste into a new email.", MsgBoxStyle.OkOnly, "Information Copied to Clipboard")

    End Sub
End Class
