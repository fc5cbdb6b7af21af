Partial Class frmNewAppointment
    Inherits System.Windows.Forms.Form

End Class
