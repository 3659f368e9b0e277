Namespace WellaLor
Partial Class PanelLungtung
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents LLbshellfolder As System.Windows.Forms.LinkLabel
    Friend WithEvents LLbautorun As System.Windows.Forms.LinkLabel
    Friend WithEvents Butzipfolder As System.Windows.Forms.Button
    Friend WithEvents Butietitle As System.Windows.Forms.Button
    Friend WithEvents Butwmptitle As System.Windows.Forms.Button
    Friend WithEvents Butnozipfolder As System.Windows.Forms.Button
    Friend WithEvents TBietitle As System.Windows.Forms.TextBox
    Friend WithEvents TBwmptitle As System.Windows.Forms.TextBox
    Friend WithEvents Lbnozipfolder As System.Windows.Forms.Label
    Friend WithEvents Lbietitle As System.Windows.Forms.Label
    Friend WithEvents Lbwmptitle As System.Windows.Forms.Label
    Friend WithEvents Butpictureviewer As System.Windows.Forms.Button
    Friend WithEvents Butnopictureviewer As System.Windows.Forms.Button
    Friend WithEvents Lbnopictureviewer As System.Windows.Forms.Label
    Friend WithEvents Butviewvideo As System.Windows.Forms.Button
    Friend WithEvents Butbbs As System.Windows.Forms.Button
    Friend WithEvents Butwpd As System.Windows.Forms.Button
    Friend WithEvents Butnoviewvideo As System.Windows.Forms.Button
    Friend WithEvents Butbbssl As System.Windows.Forms.Button
    Friend WithEvents TBbbs As System.Windows.Forms.TextBox
    Friend WithEvents Lbnoviewvideo As System.Windows.Forms.Label
    Friend WithEvents Lbbbs As System.Windows.Forms.Label
    Friend WithEvents Butwpdsl As System.Windows.Forms.Button
    Friend WithEvents TBwpd As System.Windows.Forms.TextBox
    Friend WithEvents Lbwpd As System.Windows.Forms.Label
    Friend WithEvents Butpb As System.Windows.Forms.Button
    Friend WithEvents CBnpb As System.Windows.Forms.CheckBox
    Friend WithEvents CBawr As System.Windows.Forms.CheckBox
    Friend WithEvents Buttb As System.Windows.Forms.Button
    Friend WithEvents Butbmrus As System.Windows.Forms.Button
    Friend WithEvents Butsdlf As System.Windows.Forms.Button
    Friend WithEvents CbBsdlf As System.Windows.Forms.ComboBox
    Friend WithEvents Lbsdlf As System.Windows.Forms.Label
    Friend WithEvents CBcmdfs As System.Windows.Forms.CheckBox
    Friend WithEvents CBsfcd As System.Windows.Forms.CheckBox
    Friend WithEvents CBdtc As System.Windows.Forms.CheckBox
    Friend WithEvents Lbbmrus As System.Windows.Forms.Label
    Friend WithEvents NUDtq As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDts As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lbtb As System.Windows.Forms.Label
    Friend WithEvents Pn1 As System.Windows.Forms.Panel
    Friend WithEvents Pn2 As System.Windows.Forms.Panel
    Friend WithEvents Pn3 As System.Windows.Forms.Panel
    Friend WithEvents Pn4 As System.Windows.Forms.Panel
    Friend WithEvents Pn5 As System.Windows.Forms.Panel
    Friend WithEvents Pn6 As System.Windows.Forms.Panel
    Friend WithEvents Pnlt1 As System.Windows.Forms.Panel
    Friend WithEvents Pnlt2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbshell As System.Windows.Forms.Label
    Friend WithEvents Butlsassok As System.Windows.Forms.Button
    Friend WithEvents TBshell As System.Windows.Forms.TextBox
    Friend WithEvents Butlsasssl As System.Windows.Forms.Button
    Friend WithEvents TBuihost As System.Windows.Forms.TextBox
    Friend WithEvents TBlsass As System.Windows.Forms.TextBox
    Friend WithEvents Butshellsl As System.Windows.Forms.Button
    Friend WithEvents Lblsass As System.Windows.Forms.Label
    Friend WithEvents Butuihostsl As System.Windows.Forms.Button
End Class
End Namespace
