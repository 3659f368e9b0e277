''' <summary>
''' Lets the user pick an icon through the IconSelector dialog and shows the result as that dialog's
''' background image. The constructor calls IconSelector.Init once, before any click can open it. On
''' OK, the chosen filter decides how the file is read and turned into a bitmap.
''' </summary>
Friend NotInheritable Class WindowOptionsPanel

    Public Sub New()

        ' 此為設計工具所需的呼叫。
        InitializeComponent()

        ' 在 InitializeComponent() 呼叫之後加入任何初始設定。
        IconSelector.Init()

    End Sub


    Private Sub ButIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButIcon.Click
        If IconSelector.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim path As String = IconSelector.FileName
            Dim bg As Image = Nothing
            Try
                ' Filter 1 reads an image file, 2 reads an icon file, and 3 passes the path to an
                ' icon picker and loads the icon it returns.
                Select Case IconSelector.FilterIndex
                    Case 1
                        Using sourceImage As Image = Image.FromFile(path)
                            ' Scaling into a new 16x16 bitmap copies the pixels, so the source can
                            ' be disposed when the Using block ends.
                            bg = New Bitmap(sourceImage, 16, 16)
                        End Using
                    Case 2
                        Using fileIcon As New Icon(path)
                            Using iconBitmap As Bitmap = fileIcon.ToBitmap
                                bg = New Bitmap(iconBitmap, 16, 16)
                            End Using
                        End Using
                    Case 3
                        Dim iconFile As String = ShellOperations.ShowIconPickerForForm(Me.ParentForm, path, 0)
                        If Not String.IsNullOrEmpty(iconFile) Then
                            Using loadedIcon As Icon = ShellHelper.GetFileIcon(iconFile, True)
                                If loadedIcon IsNot Nothing Then
                                    ' ToBitmap runs inside the Using block because the icon is
                                    ' disposed after it.
                                    bg = loadedIcon.ToBitmap
                                End If
                            End Using
                        End If
                End Select
            Catch
            End Try
            ' After any exception, or an empty picker result, bg is still Nothing, so the
            ' background is cleared.
            IconSelector.BackgroundImage = bg
        End If
    End Sub

End Class
