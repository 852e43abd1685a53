Partial Class ReIndex
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtPayableUser As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorUser As System.Windows.Forms.TextBox
End Class
