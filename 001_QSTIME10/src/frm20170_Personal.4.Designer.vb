Partial Class frm20170_Personal
    Inherits System.Windows.Forms.Form

End Class
