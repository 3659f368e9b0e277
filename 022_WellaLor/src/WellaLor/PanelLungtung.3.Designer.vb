Namespace WellaLor
Partial Class PanelLungtung
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents Butshellok As System.Windows.Forms.Button
    Friend WithEvents Butexaok As System.Windows.Forms.Button
    Friend WithEvents Butuihostok As System.Windows.Forms.Button
    Friend WithEvents Butexsl As System.Windows.Forms.Button
    Friend WithEvents Lbuihost As System.Windows.Forms.Label
    Friend WithEvents TBginadll As System.Windows.Forms.TextBox
    Friend WithEvents Lbginadll As System.Windows.Forms.Label
    Friend WithEvents LLbvirtualdrive As System.Windows.Forms.LinkLabel
    Friend WithEvents CBbeep As System.Windows.Forms.CheckBox
    Friend WithEvents GBwfp As System.Windows.Forms.GroupBox
    Friend WithEvents TBdllcd As System.Windows.Forms.TextBox
    Friend WithEvents Butdllcdsl As System.Windows.Forms.Button
    Friend WithEvents Lbdllcd As System.Windows.Forms.Label
    Friend WithEvents CBsfcsp As System.Windows.Forms.CheckBox
    Friend WithEvents RBSFCScan1 As System.Windows.Forms.RadioButton
    Friend WithEvents RBSFCScan2 As System.Windows.Forms.RadioButton
    Friend WithEvents CBSFCScan As System.Windows.Forms.CheckBox
    Friend WithEvents Pnsfc As System.Windows.Forms.Panel
    Friend WithEvents Butspok As System.Windows.Forms.Button
    Friend WithEvents Butspsl As System.Windows.Forms.Button
    Friend WithEvents TBsp As System.Windows.Forms.TextBox
    Friend WithEvents Lbsp As System.Windows.Forms.Label
    Friend WithEvents LbSFCq As System.Windows.Forms.Label
    Friend WithEvents Butsfcq As System.Windows.Forms.Button
    Friend WithEvents Butdllcd As System.Windows.Forms.Button
    Friend WithEvents ButSFCScan As System.Windows.Forms.Button
    Friend WithEvents RBsfcq1 As System.Windows.Forms.RadioButton
    Friend WithEvents RBsfcq2 As System.Windows.Forms.RadioButton
    Friend WithEvents TBhelp As System.Windows.Forms.TextBox
    Friend WithEvents Butdllcdopen As System.Windows.Forms.Button
    Friend WithEvents Butsfcrestore As System.Windows.Forms.Button
    Friend WithEvents Butsfcpatch As System.Windows.Forms.Button
    Friend WithEvents Lbpatch As System.Windows.Forms.Label
    Friend WithEvents Pn7 As System.Windows.Forms.Panel
    Friend WithEvents Pn8 As System.Windows.Forms.Panel
    Friend WithEvents LLbsfcscannow As System.Windows.Forms.LinkLabel
    Friend WithEvents GBtemp As System.Windows.Forms.GroupBox
    Friend WithEvents TBtmp As System.Windows.Forms.TextBox
    Friend WithEvents Buttempsl As System.Windows.Forms.Button
    Friend WithEvents Buttmpsl As System.Windows.Forms.Button
    Friend WithEvents TBtemp As System.Windows.Forms.TextBox
    Friend WithEvents Buttempok As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CBac As System.Windows.Forms.CheckBox
    Friend WithEvents CBsgb As System.Windows.Forms.CheckBox
    Friend WithEvents CBnfmru As System.Windows.Forms.CheckBox
    Friend WithEvents CBnrs As System.Windows.Forms.CheckBox
    Friend WithEvents CBnldsc As System.Windows.Forms.CheckBox
    Friend WithEvents Pnlt3 As System.Windows.Forms.Panel
    Friend WithEvents TBtmpuser As System.Windows.Forms.TextBox
    Friend WithEvents Buttempuser As System.Windows.Forms.Button
    Friend WithEvents Buttmpuser As System.Windows.Forms.Button
    Friend WithEvents TBtempuser As System.Windows.Forms.TextBox
    Friend WithEvents Pn10 As System.Windows.Forms.Panel
    Friend WithEvents Butdwc As System.Windows.Forms.Button
    Friend WithEvents Buthwc As System.Windows.Forms.Button
    Friend WithEvents Butwcs As System.Windows.Forms.Button

End Class
End Namespace
