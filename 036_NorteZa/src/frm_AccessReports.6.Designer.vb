Partial Class frm_AccessReports
    Inherits System.Windows.Forms.Form

End Class
