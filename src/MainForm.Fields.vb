' Handles the main form's record editor: a grid selection loads the chosen record into the value
' boxes and field combos, then SaveOldVars snapshots them into the oldValueN and oldFieldN fields.
' Each later text change in a value box or field combo is compared with its snapshot and switches
' the form to Edit mode when it differs. Value boxes also show a link button when their text is an
' email address or URL. frmReady guards the load, so a selection change raised while a record is
' loading is ignored.
Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The shown record's values and field names as SaveOldVars took them: each value box
    ''' txtValueN and field combo cboFieldN compares its text with oldValueN or oldFieldN.
    ''' </summary>
    Dim oldValue0 As String
    Dim oldField0 As String
    Dim oldValue1 As String
    Dim oldField1 As String
    Dim oldValue2 As String
    Dim oldField2 As String
    Dim oldValue3 As String
    Dim oldField3 As String
    Dim oldValue4 As String
    Dim oldField4 As String
    Dim oldValue5 As String
    Dim oldField5 As String
    Dim oldValue6 As String
    Dim oldField6 As String
    Dim oldValue7 As String
    Dim oldField7 As String
    Dim oldValue8 As String
    Dim oldField8 As String
    Dim oldValue9 As String
    Dim oldField9 As String
    Dim oldField10 As String
    Dim oldValue10 As String
    Dim oldField11 As String
    Dim oldValue11 As String


    ''' <summary>
    ''' HandleEnterKey gets the key's character code and the following box, txtValue8; when it
    ''' returns 0, the press is marked handled so the text box does not process the character
    ''' itself.
    ''' </summary>
    Private Sub txtValue7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValue7.KeyPress
        If HandleEnterKey(Asc(e.KeyChar), txtValue8) = 0 Then e.Handled = True

    End Sub

    ''' <summary>
    ''' Same pattern as txtValue7, with txtValue9 as the following box.
    ''' </summary>
    Private Sub txtValue8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValue8.KeyPress
        If HandleEnterKey(Asc(e.KeyChar), txtValue9) = 0 Then e.Handled = True

    End Sub

    Private Sub txtValue9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValue9.KeyPress

    End Sub

    ''' <summary>
    ''' Loads the selected grid row into the edit fields, snapshots them, and resets the mode.
    ''' frmReady and the local loading flag together keep this from running again while it is
    ''' already loading a row.
    ''' </summary>
    Private Sub gridMain_SelChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridMain.SelChange
        Dim loading As Boolean = False

        Try

            ' Or evaluates both sides. RowSel below 1 is rejected next, so row 0 is never loaded,
            ' and a grid with fewer than two rows has nothing to load.
            If gridMain.Rows.Count < 2 Or no_list = True Then Exit Sub
            With gridMain
                If gridMain.RowSel < 1 Then Exit Sub
                ' Clearing frmReady makes any SelChange raised while ShowFields runs exit at this
                ' check. Setting loading marks this call as the one that must restore the flag.
                If frmReady = False Then Exit Sub
                frmReady = False
                loading = True
                ' The cell in column 2 of the selected row is passed to ShowFields. If it sets the
                ' boxes' text, their TextChanged handlers run against the previous record's
                ' snapshot.
                ShowFields(.GetData(.RowSel, 2))
            End With

            ' The snapshot is taken after loading, so later TextChanged comparisons against
            ' oldValueN and oldFieldN flag only changes made to this record.
            SaveOldVars()
            ' Clear comes last so that it overrides any Edit switch raised while the row was being
            ' loaded; an unsaved add is left, as Cancel leaves it.
            ChangeMode("Clear")
            ' ptMode is reset to an empty string for the newly shown record.
            ptMode = ""

        Catch ex As Exception
            ' Errors are reported under this handler's name instead of propagating; the Finally
            ' block still restores frmReady.
            ShowError(ex, "gridMain_SelChange")
        Finally
            ' Finally runs on every exit path; only the call that cleared frmReady sets it again,
            ' so a nested call that exited above leaves the outer load guarded.
            If loading Then frmReady = True
        End Try

    End Sub

    Private Sub txtValue0_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue0.LostFocus
        ' Each value box from 0 to 9 clears last_obj when it loses focus.
        last_obj = Nothing
    End Sub


    Private Sub txtValue1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue1.LostFocus
        last_obj = Nothing
    End Sub

    Private Sub txtValue2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue2.LostFocus
        last_obj = Nothing
    End Sub

    Private Sub txtValue3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue3.LostFocus
        last_obj = Nothing
    End Sub

    Private Sub txtValue4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue4.LostFocus
        last_obj = Nothing
    End Sub

    Private Sub txtValue5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue5.LostFocus
        last_obj = Nothing
    End Sub

    Private Sub txtValue6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue6.LostFocus
        last_obj = Nothing
    End Sub

    Private Sub txtValue7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue7.LostFocus
        last_obj = Nothing
    End Sub

    Private Sub txtValue8_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue8.LostFocus
        last_obj = Nothing
    End Sub

    Private Sub txtValue9_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue9.LostFocus
        last_obj = Nothing
    End Sub

    Private Sub txtValue0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue0.TextChanged
        ' sLink runs on every change, so the link button's caption and visibility follow the
        ' current text.
        sLink(txtValue0.Text, cmdLink0)

        ' VB string comparison treats Nothing as empty, so an empty box before any snapshot does
        ' not trigger Edit. If oldValue0 is "abc" and the user types "abcd", Edit is raised.
        ' Typing back to "abc" calls nothing, so the mode is not reverted here.
        If txtValue0.Text <> oldValue0 Then ChangeMode("Edit")
    End Sub

    Private Sub cmdLink0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLink0.Click
        openLink(txtValue0.Text)
    End Sub

    Private Sub txtValue1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue1.TextChanged
        sLink(txtValue1.Text, cmdLink1)
        If txtValue1.Text <> oldValue1 Then ChangeMode("Edit")
    End Sub

    Private Sub cmdLink1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLink1.Click
        openLink(txtValue1.Text)
    End Sub

    Private Sub txtValue2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue2.TextChanged
        sLink(txtValue2.Text, cmdLink2)
        If txtValue2.Text <> oldValue2 Then ChangeMode("Edit")
    End Sub

    Private Sub cmdLink2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLink2.Click
        openLink(txtValue2.Text)
    End Sub

    Private Sub txtValue3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue3.TextChanged
        sLink(txtValue3.Text, cmdLink3)
        If txtValue3.Text <> oldValue3 Then ChangeMode("Edit")
    End Sub

    Private Sub cmdLink3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLink3.Click
        openLink(txtValue3.Text)

    End Sub

    Private Sub txtValue4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue4.TextChanged
        sLink(txtValue4.Text, cmdLink4)
        If txtValue4.Text <> oldValue4 Then ChangeMode("Edit")

    End Sub

    Private Sub cmdLink4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLink4.Click
        openLink(txtValue4.Text)

    End Sub

    Private Sub txtValue5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue5.TextChanged
        sLink(txtValue5.Text, cmdLink5)
        If txtValue5.Text <> oldValue5 Then ChangeMode("Edit")

    End Sub

    Private Sub cmdLink5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLink5.Click
        openLink(txtValue5.Text)

    End Sub

    Private Sub txtValue6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue6.TextChanged
        sLink(txtValue6.Text, cmdLink6)
        If txtValue6.Text <> oldValue6 Then ChangeMode("Edit")

    End Sub

    Private Sub cmdLink6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLink6.Click
        openLink(txtValue6.Text)

    End Sub

    Private Sub txtValue7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue7.TextChanged
        sLink(txtValue7.Text, cmdLink7)
        If txtValue7.Text <> oldValue7 Then ChangeMode("Edit")

    End Sub

    Private Sub cmdLink7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLink7.Click
        openLink(txtValue7.Text)

    End Sub

    Private Sub txtValue8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue8.TextChanged
        sLink(txtValue8.Text, cmdLink8)
        If txtValue8.Text <> oldValue8 Then ChangeMode("Edit")

    End Sub

    Private Sub cmdLink8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLink8.Click
        openLink(txtValue8.Text)

    End Sub

    Private Sub txtValue9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue9.TextChanged
        sLink(txtValue9.Text, cmdLink9)
        If txtValue9.Text <> oldValue9 Then ChangeMode("Edit")

    End Sub

    Private Sub cmdLink9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLink9.Click
        openLink(txtValue9.Text)

    End Sub
    Private Sub txtValue10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue10.TextChanged
        sLink(txtValue10.Text, cmdLink10)
        If txtValue10.Text <> oldValue10 Then ChangeMode("Edit")

    End Sub

    Private Sub cmdLink10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLink10.Click
        openLink(txtValue10.Text)

    End Sub

    Private Sub txtValue11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue11.TextChanged
        sLink(txtValue11.Text, cmdLink11)
        If txtValue11.Text <> oldValue11 Then ChangeMode("Edit")

    End Sub

    Private Sub cmdLink11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLink11.Click
        openLink(txtValue11.Text)

    End Sub

    ''' <summary>
    ''' Email is tested before URL, so text that passes both checks gets the "Email" caption. Text
    ''' that passes neither hides the button.
    ''' </summary>
    Private Sub sLink(ByVal f As String, ByRef o As Windows.Forms.Button)
        If IsValidEmailAddress(f) Then
            o.Text = "Email"
            o.Visible = True
        ElseIf IsValidUrl(f) Then
            o.Text = "Link"

            o.Visible = True
        Else
            o.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Uses the same test order as sLink, so the action matches the caption the button shows. Text
    ''' that passes neither check does nothing.
    ''' </summary>
    Private Sub openLink(ByVal f As String)
        If IsValidEmailAddress(f) Then
            ' An email address is opened through a mailto: prefix. The form's window handle is
            ' passed as a 32-bit integer.
            OpenWebSite(Me.Handle.ToInt32, "mailto:" & f)
        ElseIf IsValidUrl(f) Then
            OpenWebSite(Me.Handle.ToInt32, f)

        End If
    End Sub

    ''' <summary>
    ''' Forwards to the Search menu handler with the same sender and arguments, so both entry points
    ''' behave alike.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        mnuSearch_Click(sender, e)

    End Sub

    Private Sub cboField0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboField0.TextChanged
        ' Field-name combos follow the same rule as value boxes: any text that differs from the
        ' snapshot taken by SaveOldVars switches the form to Edit.
        If cboField0.Text <> oldField0 Then Call ChangeMode("Edit")

    End Sub

    Private Sub cboField1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboField1.TextChanged
        If cboField1.Text <> oldField1 Then Call ChangeMode("Edit")

    End Sub

    Private Sub cboField2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboField2.TextChanged
        If cboField2.Text <> oldField2 Then Call ChangeMode("Edit")

    End Sub

    Private Sub cboField3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboField3.TextChanged
        If cboField3.Text <> oldField3 Then Call ChangeMode("Edit")

    End Sub

    Private Sub cboField4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboField4.TextChanged
        If cboField4.Text <> oldField4 Then Call ChangeMode("Edit")

    End Sub

    Private Sub cboField5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboField5.TextChanged
        If cboField5.Text <> oldField5 Then Call ChangeMode("Edit")

    End Sub

    Private Sub cboField6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboField6.TextChanged
        If cboField6.Text <> oldField6 Then Call ChangeMode("Edit")


    End Sub

    Private Sub cboField7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboField7.TextChanged
        If cboField7.Text <> oldField7 Then Call ChangeMode("Edit")

    End Sub

    Private Sub cboField8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboField8.TextChanged
        If cboField8.Text <> oldField8 Then Call ChangeMode("Edit")

    End Sub

    Private Sub cboField9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboField9.TextChanged
        If cboField9.Text <> oldField9 Then ChangeMode("Edit")

    End Sub

    Private Sub cboField10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboField10.TextChanged
        If cboField10.Text <> oldField10 Then ChangeMode("Edit")

    End Sub

    Private Sub cboField11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboField11.TextChanged
        If cboField11.Text <> oldField11 Then ChangeMode("Edit")

    End Sub

    ''' <summary>
    ''' Timer1 is enabled both before and after setup_install_type, so it is enabled when this
    ''' handler returns normally, even if that call turns it off.
    ''' </summary>
    Private Sub mnuHandheld_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHandheld.Click
        Timer1.Enabled = True

        setup_install_type(InstallType)
        Timer1.Enabled = True

    End Sub

    Private Sub mnuSyncWM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSyncWM.Click
        ' Runs the sync routine at once from the menu.
        sync_wm_now()

    End Sub

End Class
