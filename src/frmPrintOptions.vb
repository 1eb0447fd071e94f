' Presets the print options from the INI file when the form loads and writes them back there when
' Print is clicked, all under the "Main" section. The Print handler then opens either the column
' dialog for list output or the preview dialog for detail output. Any close of the form disposes
' the preview dialog.
Option Strict Off
Option Explicit On
Imports C1.Win.C1Preview
Friend Class frmPrintOptions
	Inherits System.Windows.Forms.Form
    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        Try

            '------------------------------------------
            'Save Print Options in INI:

            'Records...
            If optPrintAll.Checked = True Then
                result = WriteINI("Main", "PrintRange", "all", CommonMod.INIfile)
            Else
                ' Any state other than "all" checked is saved as "selected", which is the value
                ' the Load handler tests for.
                result = WriteINI("Main", "PrintRange", "selected", CommonMod.INIfile)
            End If

            '...Start each record on a new page...
            result = WriteINI("Main", "PrintNewPage", Format(chkNewPage.CheckState, ""), CommonMod.INIfile)

            '...Print: Details or List...
            If optPrintDetails.Checked = True Then
                result = WriteINI("Main", "PrintType", "details", CommonMod.INIfile)
            Else
                result = WriteINI("Main", "PrintType", "list", CommonMod.INIfile)
            End If

            '...Printed Font Size:
            result = WriteINI("Main", "print_fontsize", txtFontSize.Text, CommonMod.INIfile)


            '------------------------------------------
            'Show Preview...

            If optPrintList.Checked = True Then
                'print list...
                frmPrintCols.ShowDialog()

            Else
                'print sections...
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                ' The wait cursor is set first because the preview dialog builds the detail output
                ' before it appears.
                Call PrintPreview.ShowDialog()
            End If

        Catch ex As Exception
            ShowError(ex, "cmdPrint_Click")

        Finally
            ' The form closes after either dialog returns or after an error has been reported.
            Me.Close()

        End Try

        Me.Close()


    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    Private Sub frmPrintOptions_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' This runs on every close path, including Cancel.
        PrintPreview.Dispose()
    End Sub

    Private Sub frmPrintOptions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            'New page...
            chkNewPage.CheckState = Val(ReadINI("Main", "PrintNewPage", "0", CommonMod.INIfile))

            'Selected records...
            optPrintSelected.Text = "Print " & Format(MainForm.gridMain.Rows.Selected.Count, "") & " Selected Record(s)"
            ' Only the exact value "selected" changes the range option; anything else leaves the
            ' option set in the designer.
            If ReadINI("Main", "PrintRange", "all", CommonMod.INIfile) = "selected" Then
                optPrintSelected.Checked = True
            End If

            'Print Type...
            If ReadINI("Main", "PrintType", "details", CommonMod.INIfile) = "list" Then
                optPrintList.Checked = True
            Else
                optPrintDetails.Checked = True
            End If

            'Printed Font Size...
            txtFontSize.Text = ReadINI("Main", "print_fontsize", "10", CommonMod.INIfile)

        Catch ex As Exception
            ShowError(ex, "frmPrintOptions_Load")
        End Try

    End Sub

End Class
