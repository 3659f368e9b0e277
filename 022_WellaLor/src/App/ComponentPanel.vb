' A user control for Explorer settings that writes colour values through SystemHelper.Tweaks,
' opens the Folder Options applet, and lets the user pick a folder path. Colour changes are
' written to the tweaks as soon as they are made.
Imports Microsoft.Win32
Imports System.Management

Namespace App
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
    Partial Friend NotInheritable Class ComponentPanel
        Inherits System.Windows.Forms.UserControl
        Implements IPolicy, c.IPanelHost

        'Custom color
        Private Sub PickColor()
            If ColorDialog1.ShowDialog() = DialogResult.OK Then
                Dim NewColor As System.Drawing.Color = ColorDialog1.Color
                ' The colour is stored as its decimal red, green and blue values separated by
                ' spaces, so R=255, G=128, B=0 becomes "255 128 0".
                SystemHelper.Tweaks.HotTrackingColor.SetValue(String.Join(" ", CStr(NewColor.R), CStr(NewColor.G), CStr(NewColor.B)))
                BtnColor.BackColor = NewColor
            End If
        End Sub

        'NO COLOR
        Private Sub ResetDefaults()
            ' Writes fixed values to the three tweaks, then calls DefaultCol_Select.
            SystemHelper.Tweaks.SelectionFillColor.SetValue(16711680)
            SystemHelper.Tweaks.SelectionBorderColor.SetValue(32832)
            SystemHelper.Tweaks.HotTrackingColor.SetValue("0 0 128")
            DefaultCol_Select()
        End Sub

        'Open Folder Options
        Private Sub OnOpenFoldersClick(sender As Object, e As EventArgs)
            ' Returns without waiting for the launched process.
            Process.Start("control.exe", "folders")
        End Sub

        'Select Custom Folder
        Private Sub OnBrowseClick(sender As Object, e As EventArgs)
            If GrFldDlag.ShowDialog() = DialogResult.OK Then
                ' Cancelling the dialog leaves the existing text unchanged.
                GrFld.Text = GrFldDlag.SelectedPath
            End If
        End Sub

        Sub WriteValue(esat As Boolean) Implements IPolicy.WriteValue
        End Sub

        Sub xClose(cke As c.PanelState) Implements c.IPanelHost.xClose
        End Sub

        Sub Save(cke As c.PanelState) Implements c.IPanelHost.Save
        End Sub

        Public Function PanelID() As String Implements c.IPanelHost.PanelID
            ' Returns the same constant identifier every time.
            Return "WellaLor.PanelExplorer"
        End Function
    End Class
End Namespace
