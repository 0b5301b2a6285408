Partial Class MenuEditorForm
    Inherits System.Windows.Forms.Form

End Class
