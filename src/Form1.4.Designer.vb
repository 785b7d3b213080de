Partial Class Form1
    Inherits System.Windows.Forms.Form

    Public WithEvents ckBoxOwnRecordFileName As System.Windows.Forms.CheckBox
End Class
