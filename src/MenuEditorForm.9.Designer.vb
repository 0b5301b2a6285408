Partial Public Class MenuEditorForm
    Inherits System.Windows.Forms.Form

End Class
