' Stand-in for DevExpress XtraEditors (not available here), written from the program's calls:
' XtraForm is a Windows Forms Form (its Appearance holds the options the designer sets) and
' XtraMessageBox shows a MessageBox. The Repository, Controls and DXErrorProvider namespaces that
' the program imports have nothing called in them; each holds one empty class that makes the
' namespace exist.

Namespace DevExpress.XtraEditors

    Public Class XtraForm
        Inherits Form

        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject()
    End Class

    Public NotInheritable Class XtraMessageBox

        Private Sub New()
        End Sub

        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository
    Public NotInheritable Class RepositoryNamespace
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls
    Public NotInheritable Class ControlsNamespace
    End Class
End Namespace

Namespace DevExpress.XtraEditors.DXErrorProvider
    Public NotInheritable Class DXErrorProviderNamespace
    End Class
End Namespace

Namespace DevExpress.Utils

    Public Class AppearanceObject
        Public ReadOnly Property Options As New AppearanceOptions()
    End Class

    ''' <summary>Which of a control's own appearance values are used; the form's Font is used as set.</summary>
    Public Class AppearanceOptions
        Public Property UseFont As Boolean
    End Class

End Namespace
