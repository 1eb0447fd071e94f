' Stands in for Microsoft.VisualBasic.Compatibility.VB6 (VB6.ShowForm and FormShowConstants),
' which is not available for Mono.
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Enum FormShowConstants
        Modeless = 0
        Modal = 1
    End Enum

    Public Module Support
        ' Modal shows the form as a dialog of the owner and returns when it closes.
        Public Sub ShowForm(ByVal frm As Form, ByVal mode As FormShowConstants, ByVal owner As Form)
            If mode = FormShowConstants.Modal Then
                If owner Is Nothing Then
                    frm.ShowDialog()
                Else
                    frm.ShowDialog(owner)
                End If
            Else
                frm.Show()
            End If
        End Sub
    End Module

End Namespace
