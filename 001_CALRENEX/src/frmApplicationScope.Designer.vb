Partial Class frmApplicationScope
    Inherits System.Windows.Forms.Form

    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Public WithEvents lblDiscountRate As System.Windows.Forms.Label
    Friend WithEvents chkDiscountRate As System.Windows.Forms.CheckBox
    Friend WithEvents txtDiscountRate As System.Windows.Forms.TextBox
    Public WithEvents lblCustomerType As System.Windows.Forms.Label
    Friend WithEvents pnlCustomerType As System.Windows.Forms.Panel
    Friend WithEvents cmbCustomerType As System.Windows.Forms.ComboBox
    Friend WithEvents txtSEPProject As System.Windows.Forms.TextBox
    Public WithEvents lblSEPProject As System.Windows.Forms.Label
    Friend WithEvents cbUCFinance As System.Windows.Forms.CheckBox
    Public WithEvents lblPayee As System.Windows.Forms.Label
End Class
