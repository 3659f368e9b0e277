Imports System.Drawing.Imaging
Imports MineLor.WellaLor

''' <summary>
''' Calls each library as its caller would:
'''   options  shows 030's OptionsForm in the start center's host (its settings are saved on close
'''            and read back at the next show);
'''   crash    shows the host's crash dialog for an exception thrown in a window;
'''   bitmap   runs 010's colour and character helpers on a 2x2 bitmap;
'''   text     runs 011's text utilities on a small language document.
''' </summary>
Module Program
    <STAThread()>
    Sub Main(ByVal args As String())
        Select Case If(args.Length > 0, args(0), "")
            Case "options"
                Call New c.f.ApplicationHost(args, GetType(App.Forms.OptionsForm), ApplicationName.StartCenter).Run()
            Case "crash"
                Call New c.f.ApplicationHost(args, GetType(FailingForm), ApplicationName.StartCenter).Run()
            Case "bitmap"
                Using picture As New Bitmap(2, 2, PixelFormat.Format32bppArgb)
                    picture.SetPixel(0, 0, Color.Red) : picture.SetPixel(1, 1, Color.Red)
                    App.Imaging.BitmapColor.ReplaceColor(picture, Color.Red, Color.Blue)
                    Console.WriteLine("red -> blue: " & picture.GetPixel(0, 0).ToArgb().ToString("X8"))
                    App.Imaging.BitmapColor.ReplaceColorWithTransparent(picture, Color.Blue)
                    Console.WriteLine("blue -> transparent: alpha " & picture.GetPixel(1, 1).A)
                End Using
                Console.WriteLine("'A' -> " & App.Conversion.CharConverter.ToCode("A"c) & " -> " & App.Conversion.CharConverter.ToChar(66))
            Case "text"
                Dim document As Shell.ConfigNode = App.TextUtilities.DefaultOptions.ParseFile("[Open]" & vbCrLf & "Text=Open{ET}the file" & vbCrLf & "[Close]" & vbCrLf & "Text=Close" & vbCrLf & "[Save]" & vbCrLf & "Text=Save", "Language")
                App.TextUtilities.ReorderItems(document, {"Save", "Open"})
                Console.WriteLine("order: " & String.Join(", ", document.Childs.Select(Function(node) node.Name)))
                Console.WriteLine("text: " & App.TextUtilities.ReadExpandedText(document.Childs(1).Settings.FindSetting("Text")))
            Case Else
                Console.WriteLine("LibraryExamples options | crash | bitmap | text")
        End Select
    End Sub

    Private Class FailingForm
        Inherits Form

        Private _failed As Boolean

        ''' <summary>
        ''' Fails the first time the window paints, as a handler of its would.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If _failed Then Return
            _failed = True
            Throw New InvalidOperationException("An example failure")
        End Sub
    End Class
End Module
