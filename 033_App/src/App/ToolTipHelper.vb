Namespace App
''' <summary>
''' A tip shown beside the mouse pointer, in a small window that does not take the focus from
''' the window under it.
''' </summary>
Friend Class ToolTipHelper
    Inherits Form

    Private ReadOnly m_Label As New Label With {.AutoSize = True, .Padding = New Padding(2), .ImageAlign = ContentAlignment.MiddleLeft, .TextAlign = ContentAlignment.MiddleRight}

    Public Sub New()
        FormBorderStyle = FormBorderStyle.None
        ShowInTaskbar = False
        TopMost = True
        StartPosition = FormStartPosition.Manual
        BackColor = SystemColors.Info
        AutoSize = True
        AutoSizeMode = AutoSizeMode.GrowAndShrink
        Controls.Add(m_Label)
    End Sub

    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overloads Sub Show(ByVal text As String, ByVal icon As ToolTipIcon)
        m_Label.Text = text
        Select Case icon
            Case ToolTipIcon.Info : m_Label.Image = SystemIcons.Information.ToBitmap()
            Case ToolTipIcon.Warning : m_Label.Image = SystemIcons.Warning.ToBitmap()
            Case ToolTipIcon.Error : m_Label.Image = SystemIcons.Error.ToBitmap()
            Case Else : m_Label.Image = Nothing
        End Select
        Location = Cursor.Position + New Size(16, 16)
        MyBase.Show()
    End Sub
End Class
End Namespace
