Partial Class frmMotorDetails
    Inherits System.Windows.Forms.Form

    Public WithEvents txtPwFactor As System.Windows.Forms.TextBox
    Public WithEvents txtFlamps As System.Windows.Forms.TextBox
    Public WithEvents cboVolts As System.Windows.Forms.ComboBox
    Public WithEvents txtSerFactor As System.Windows.Forms.TextBox
    Public WithEvents txtFLRPM As System.Windows.Forms.TextBox
    Public WithEvents cboHPsize As System.Windows.Forms.ComboBox
    Public WithEvents cboRewound As System.Windows.Forms.ComboBox
    Public WithEvents lblSheetID As System.Windows.Forms.Label
    Public WithEvents lblFormTitle As System.Windows.Forms.Label
    Public WithEvents lblSubmitLevel As System.Windows.Forms.Label
    Public WithEvents lblProjSponsor As System.Windows.Forms.Label
    Public WithEvents lblProjName As System.Windows.Forms.Label
    Public WithEvents fraHeader As System.Windows.Forms.GroupBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents lblLoad As System.Windows.Forms.Label
    Public WithEvents lblBHP As System.Windows.Forms.Label
    Public WithEvents lblkW As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents txtFLEffNA As System.Windows.Forms.TextBox
    Public WithEvents txtRewound As System.Windows.Forms.TextBox
    Public WithEvents txtHPSize As System.Windows.Forms.TextBox
    Friend WithEvents ScaleLayout1 As AESC_LayoutEngine.ScaleLayout
    Friend WithEvents txtBHP As System.Windows.Forms.TextBox
    Friend WithEvents SpcNavBar1 As TalmeZo.SPCNavBar
    Public WithEvents lblkWtag As System.Windows.Forms.Label
End Class
