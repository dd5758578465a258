Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblWelcome As System.Windows.Forms.Label
    Friend WithEvents lblWelcomeTitle As System.Windows.Forms.Label
    Friend WithEvents lblDWMWarning1 As System.Windows.Forms.Label
    Friend WithEvents picWelcomeIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblWelcomeTM As System.Windows.Forms.Label
    Friend WithEvents lblAboutTM As System.Windows.Forms.Label
    Friend WithEvents lblAboutTrademark As System.Windows.Forms.Label
    Friend WithEvents lblAboutTrademark2 As System.Windows.Forms.Label
    Friend WithEvents trkMagnification As System.Windows.Forms.TrackBar
    Friend WithEvents lblMagnification As System.Windows.Forms.Label
    Friend WithEvents cmdResetMagnification As System.Windows.Forms.Button
    Friend WithEvents lblMagnificationValue As System.Windows.Forms.Label
    Friend WithEvents chkWindowBlur As System.Windows.Forms.CheckBox
    Friend WithEvents chkElongatedButtons As System.Windows.Forms.CheckBox
    Friend WithEvents chkMinMaxAnimations As System.Windows.Forms.CheckBox
    Friend WithEvents chkDPIScaling As System.Windows.Forms.CheckBox
    Friend WithEvents chkSoftwareD3D As System.Windows.Forms.CheckBox
    Friend WithEvents linkAboutCopyright As System.Windows.Forms.LinkLabel
    Friend WithEvents lstAdministrators As System.Windows.Forms.ListBox
End Class
