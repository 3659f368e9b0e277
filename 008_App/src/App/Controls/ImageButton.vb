' Owner-drawn button that paints its frame through a ThemeSource palette and lays out its image
' and text inside its own label rectangle. When there is no palette, or the palette's Count is 0,
' it falls back to normal Button painting. The mouse overrides move a Normal/Hover/Pressed state,
' and OnPaint maps it to a palette draw state. With CheckOnClick, a latched Checked value freezes
' that state. Text sizes are measured when the text, font or size changes and are cached for
' OnPaint. Setting PaletteMode or Palette refreshes the label rectangle, can resize the button to
' the palette's size, and repaints.
Namespace App.Controls
Public NotInheritable Class ImageButton
	Inherits Button
	Public Enum VisualState
		Normal
		Hover
		Pressed
	End Enum

	#Region " Event "
	Public Event RightClick As MouseEventHandler
	#End Region

	''' <summary>
	''' Only the mouse overrides change this; OnPaint reads it unless the button is checked or
	''' disabled.
	''' </summary>
	Private _State As VisualState = VisualState.Normal
	Private _Style As ThemeSource.PaletteMode = ThemeSource.PaletteMode.Auto
	''' <summary>
	''' Null means no themed drawing; its PaletteChanged event is handled by OnStateChanged.
	''' </summary>
	Private WithEvents _SlideItem As ThemeSource

	Private _FitToImage As Boolean
	Private _CanSelect As Boolean
	Private _IsSelected As Boolean
	Private _IconImage As Image

	''' <summary>
	''' sfLeft centres text both ways, sfCenter centres horizontally with the top edge kept, and
	''' sfFillParent centres horizontally against the bottom edge; the constructor sets all three.
	''' </summary>
	Private sfLeft As StringFormat = New StringFormat
	Private sfCenter As StringFormat = New StringFormat
	Private sfFillParent As StringFormat = New StringFormat

	''' <summary>
	''' Unbounded single-line size, used by the side-by-side layouts.
	''' </summary>
	Private _TextSize As SizeF
	''' <summary>
	''' Size wrapped to the label rectangle's width, used by the stacked layouts.
	''' </summary>
	Private _TextSizeWithWidth As SizeF

	''' <summary>
	''' Area for image and text: the display rectangle inset by the palette's Padding on each side.
	''' </summary>
	Private _LabelRect As Rectangle

	Private Const ImageAndTextSpacing As Integer = 3

	Public Sub New()
		Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer _
				Or ControlStyles.UserMouse, True)
		Me.SetStyle(ControlStyles.Opaque, False)

		' Together with Opaque off and OnPaintBackground, this lets the parent show through
		' wherever the palette does not paint.
		Me.BackColor = Color.Transparent

		sfLeft.Alignment = StringAlignment.Center
		sfLeft.LineAlignment = StringAlignment.Center

		sfCenter.Alignment = StringAlignment.Center

		sfFillParent.Alignment = StringAlignment.Center
		sfFillParent.LineAlignment = StringAlignment.Far

		_LabelRect = Me.DisplayRectangle

		' _Style starts as Auto, so this passes the setter's equality check and loads the Normal
		' palette. That in turn runs ApplyFitToImage, ResetLabelRect and Invalidate.
		Me.PaletteMode = ThemeSource.PaletteMode.Normal
	End Sub

	#Region " Size "
	Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
		Using gr = MyBase.CreateGraphics
			_TextSize = gr.MeasureString(Me.Text, Me.Font)
			_TextSizeWithWidth = gr.MeasureString(Me.Text, Me.Font, _LabelRect.Width)
		End Using

		MyBase.OnTextChanged(e)
	End Sub

	Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
		Using gr = MyBase.CreateGraphics
			_TextSize = gr.MeasureString(Me.Text, Me.Font)
			_TextSizeWithWidth = gr.MeasureString(Me.Text, Me.Font, _LabelRect.Width)
		End Using

		MyBase.OnFontChanged(e)
	End Sub

	Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
		' Must run before measuring, because the wrapped measurement uses the new
		' _LabelRect.Width.
		ResetLabelRect()

		Using gr = MyBase.CreateGraphics
			_TextSize = gr.MeasureString(Me.Text, Me.Font)
			_TextSizeWithWidth = gr.MeasureString(Me.Text, Me.Font, _LabelRect.Width)
		End Using

		MyBase.OnSizeChanged(e)
	End Sub

	Private Sub ApplyFitToImage()
		If _FitToImage AndAlso _SlideItem IsNot Nothing AndAlso _SlideItem.Count > 0 Then
			' AutoSize is turned off first so the palette's ButtonSize is not replaced by
			' automatic sizing.
			If Me.AutoSize Then Me.AutoSize = False
			Me.Size = _SlideItem.ButtonSize
		End If
	End Sub
	#End Region

	#Region " OnPaint "
	Protected Overrides Sub OnPaintBackground(ByVal pevent As System.Windows.Forms.PaintEventArgs)
		' Copies the parent's background into the clip area instead of filling it with a colour.
		ButtonRenderer.DrawParentBackground(pevent.Graphics, pevent.ClipRectangle, Me)
	End Sub

	Protected Overrides Sub OnPaint(ByVal pevent As PaintEventArgs)
		Dim style As ThemeSource.ButtonDrawState
		' Without drawable palette content, the standard Button painting is used and none of the
		' layout below runs.
		If _SlideItem Is Nothing OrElse _SlideItem.Count = 0 Then
			MyBase.OnPaint(pevent)
			Return
		End If

		Dim g = pevent.Graphics
		' Precedence: disabled wins, then a checked button is drawn Down, then the mouse state
		' applies; Normal becomes Focused when the button has focus.
		If Me.Enabled Then
			If _IsSelected Then
				style = ThemeSource.ButtonDrawState.Down
			Else
				Select Case _State
					Case VisualState.Normal
						If Me.Focused Then
							style = ThemeSource.ButtonDrawState.Focused
						Else
							style = ThemeSource.ButtonDrawState.Normal
						End If
					Case VisualState.Hover
						style = ThemeSource.ButtonDrawState.Hover
					Case VisualState.Pressed
						style = ThemeSource.ButtonDrawState.Down
				End Select
			End If
		Else
			style = ThemeSource.ButtonDrawState.Disabled
		End If

		_SlideItem.Draw(g, Me.DisplayRectangle, style)
		' The palette frame covers the whole display rectangle; a non-transparent BackColor is
		' filled only over the label area on top of it.
		If Me.BackColor <> Color.Transparent Then
			Using backBrush As New SolidBrush(Me.BackColor)
				g.FillRectangle(backBrush, _LabelRect)
			End Using
		End If

		Dim foreColorBrush As SolidBrush
		If MyBase.Enabled Then
			foreColorBrush = New SolidBrush(MyBase.ForeColor)
		Else
			' A shared system brush, which is why the Dispose at the end is skipped while the
			' button is disabled.
			foreColorBrush = CType(SystemBrushes.GrayText, SolidBrush)
		End If

		'Draw the content
		Dim labelRect = _LabelRect
		' Shifts the content one pixel down and right for a pushed look.
		If _State = VisualState.Pressed Then
			labelRect.X += 1
			labelRect.Y += 1
		End If
		If Me.Image Is Nothing Then
			If Text.Length > 0 Then g.DrawString(Text, Font, foreColorBrush, labelRect, sfLeft)
		Else
			Dim img As Image
			If Me.Enabled Then
				img = Me.Image
			Else
				' Uses the greyed copy made by SourceImage, or the normal image when no copy was
				' made through that setter.
				img = If(_IconImage, Me.Image)
			End If

			Dim w = img.Width
			Dim h = img.Height
			Select Case Me.TextImageRelation
				Case TextImageRelation.Overlay
					g.DrawString(Text, Font, foreColorBrush, labelRect, sfLeft)

					Dim x = labelRect.X + (labelRect.Width - w) \ 2
					Dim y = labelRect.Y + (labelRect.Height - h) \ 2
					g.DrawImage(img, x, y, w, h)

				Case TextImageRelation.ImageBeforeText
					' If image, spacing and text do not fit on one line, the image is pinned to
					' the left and the text is wrapped in the remainder. Otherwise the group is
					' centred. Example: X 4, Width 92, image 16, text 40 gives a gap of 92-59=33
					' and x=4+16=20, with the text starting at 39.
					If _TextSize.Width > (labelRect.Width - w - ImageAndTextSpacing) Then
						Dim x = labelRect.X
						Dim y = labelRect.Y + (labelRect.Height - h) \ 2
						g.DrawImage(img, x, y, w, h)
						If Text.Length > 0 Then
							g.DrawString(Text, Font, foreColorBrush, New Rectangle(x + w + ImageAndTextSpacing,
																				   labelRect.Y, _
																				   labelRect.Width - (w + ImageAndTextSpacing),
																				   labelRect.Height), sfLeft)
						End If
					Else
						Dim x = CInt(labelRect.X + (labelRect.Width - (w + ImageAndTextSpacing + _TextSize.Width)) \ 2)
						Dim y = labelRect.Y + (labelRect.Height - h) \ 2
						g.DrawImage(img, x, y, w, h)
						If Text.Length > 0 Then
							g.DrawString(Text, Font, foreColorBrush, x + w + ImageAndTextSpacing, _
										 labelRect.Y + (labelRect.Height - _TextSize.Height) \ 2)
						End If
					End If

				Case TextImageRelation.TextBeforeImage
					' Mirror of the image-before-text case. Example: Right 96, Width 92, image 16,
					' text 40 gives x=96-16-16=64 for the image and 64-3-40=21 for the text.
					If _TextSize.Width > (labelRect.Width - w - ImageAndTextSpacing) Then
						Dim x = labelRect.Right - w
						Dim y = labelRect.Y + (labelRect.Height - h) \ 2
						g.DrawImage(img, x, y, w, h)
						If Text.Length > 0 Then
							g.DrawString(Text, Font, foreColorBrush, _
							   New Rectangle(labelRect.X, labelRect.Y, labelRect.Width - (w + ImageAndTextSpacing), labelRect.Height), sfLeft)
						End If
					Else
						Dim x = CInt(labelRect.Right - (labelRect.Width - (w + ImageAndTextSpacing + _TextSize.Width)) \ 2 - w)
						Dim y = labelRect.Y + (labelRect.Height - h) \ 2
						g.DrawImage(img, x, y, w, h)
						If Text.Length > 0 Then
							g.DrawString(Text, Font, foreColorBrush, x - ImageAndTextSpacing - _TextSize.Width, _
										 labelRect.Y + (labelRect.Height - _TextSize.Height) \ 2)
						End If
					End If

				Case TextImageRelation.ImageAboveText
					' Uses the wrapped height. If too tall, the image sits at the top and the text
					' fills the rest; otherwise image and text are centred vertically as a block.
					If _TextSizeWithWidth.Height > (labelRect.Height - h - ImageAndTextSpacing) Then
						Dim x = labelRect.X + (labelRect.Width - w) \ 2
						Dim y = labelRect.Y
						g.DrawImage(img, x, y, w, h)
						If Text.Length > 0 Then
							g.DrawString(Text, Font, foreColorBrush, New Rectangle(labelRect.X, y + h + ImageAndTextSpacing, labelRect.Width, labelRect.Height - (h + ImageAndTextSpacing)), sfLeft)
						End If
					Else
						Dim x = labelRect.X + (labelRect.Width - w) \ 2
						Dim y = CInt(labelRect.Y + (labelRect.Height - (h + ImageAndTextSpacing + _TextSizeWithWidth.Height)) \ 2)
						g.DrawImage(img, x, y, w, h)
						If Text.Length > 0 Then
							' sfCenter keeps the text's top edge just under the image.
							g.DrawString(Text, Font, foreColorBrush, New Rectangle(labelRect.X, y + h + ImageAndTextSpacing, labelRect.Width, labelRect.Bottom - (y + h + ImageAndTextSpacing)), sfCenter)
						End If
					End If

				Case TextImageRelation.TextAboveImage
					' If too tall, the image sits at the bottom and the text fills the space
					' above; otherwise the block is centred vertically with the image below the
					' text.
					If _TextSizeWithWidth.Height > (labelRect.Height - h - ImageAndTextSpacing) Then
						Dim x = labelRect.X + (labelRect.Width - w) \ 2
						Dim y = labelRect.Bottom - h
						g.DrawImage(img, x, y, w, h)
						If Text.Length > 0 Then
							g.DrawString(Text, Font, foreColorBrush, New Rectangle(labelRect.X, labelRect.Y, labelRect.Width, labelRect.Height - (h + ImageAndTextSpacing)), sfLeft)
						End If
					Else
						Dim x = labelRect.X + (labelRect.Width - w) \ 2
						Dim y = CInt(labelRect.Bottom - (labelRect.Height - (h + ImageAndTextSpacing + _TextSizeWithWidth.Height)) \ 2 - h)
						g.DrawImage(img, x, y, w, h)
						If Text.Length > 0 Then
							' The rectangle ends at the image top and sfFillParent aligns the text
							' to its bottom, so the text sits directly above the image.
							g.DrawString(Text, Font, foreColorBrush, New Rectangle(labelRect.X, labelRect.Y, labelRect.Width, y - labelRect.Y), sfFillParent)
						End If
					End If
			End Select
		End If
		If MyBase.Enabled Then foreColorBrush.Dispose()
	End Sub

	''' <summary>
	''' Compares only against Width and Height measured from 0,0, with inclusive edges, and ignores
	''' psRect's X and Y. With Width 100, X=100 still counts as inside.
	''' </summary>
	Public Shared Function IsPointInside(ByVal location As Point, ByVal psRect As Rectangle) As Boolean
		Return Not (location.X < 0 OrElse location.Y < 0 OrElse location.X > psRect.Width OrElse location.Y > psRect.Height)
	End Function

	#End Region

	''' <summary>
	''' A palette change can alter Padding, so the label area is recomputed before repainting.
	''' </summary>
	Private Sub OnStateChanged() Handles _SlideItem.PaletteChanged
		ResetLabelRect()
		Me.Invalidate()
	End Sub

	Private Sub ResetLabelRect()
		If _SlideItem Is Nothing Then
			_LabelRect = Me.DisplayRectangle
		Else
			Dim buttonPadding = _SlideItem.Padding
			' Example: a 100x30 display area with Padding 4 gives a label rectangle of 4,4 with
			' size 92x22.
			_LabelRect.X = buttonPadding
			_LabelRect.Y = buttonPadding
			_LabelRect.Width = Me.DisplayRectangle.Width - 2 * buttonPadding
			_LabelRect.Height = Me.DisplayRectangle.Height - 2 * buttonPadding
		End If
	End Sub

	#Region " Mouse "
	Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
		' A checked button keeps its state on enter, leave and move, so it keeps the pressed look.
		If _IsSelected Then
			MyBase.OnMouseEnter(e)
			Exit Sub
		End If

		_State = VisualState.Hover
		Me.Invalidate()
		MyBase.OnMouseEnter(e)
	End Sub

	Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
		If _IsSelected Then
			MyBase.OnMouseLeave(e)
			Exit Sub
		End If

		_State = VisualState.Normal
		Me.Invalidate()
		MyBase.OnMouseLeave(e)
	End Sub

	Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
		If e.Button = Windows.Forms.MouseButtons.Left Then
			_State = VisualState.Pressed
			Me.Invalidate()
		End If

		MyBase.OnMouseDown(e)
	End Sub

	Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
		If e.Button = Windows.Forms.MouseButtons.Left Then
			_State = VisualState.Hover
			Me.Invalidate()
		ElseIf e.Button = Windows.Forms.MouseButtons.Right AndAlso e.X >= 0 AndAlso e.Y >= 0 AndAlso e.X <= Me.Width AndAlso e.Y <= Me.Height Then
			RaiseEvent RightClick(Me, e)
		End If
		MyBase.OnMouseUp(e)
	End Sub

	Protected Overrides Sub OnMouseMove(ByVal mevent As System.Windows.Forms.MouseEventArgs)
		If _IsSelected Then
			MyBase.OnMouseMove(mevent)
			Exit Sub
		End If

		' With the left button held, dragging out of the bounds drops Pressed to Hover, and
		' dragging back in restores Pressed.
		If mevent.Button = Windows.Forms.MouseButtons.Left Then
			If _State = VisualState.Pressed Then
				If Not IsPointInside(mevent.Location, Me.DisplayRectangle) Then
					_State = VisualState.Hover
					Me.Invalidate()
				End If
			ElseIf _State = VisualState.Hover Then
				If IsPointInside(mevent.Location, Me.DisplayRectangle) Then
					_State = VisualState.Pressed
					Me.Invalidate()
				End If
			End If
		End If
		MyBase.OnMouseMove(mevent)
	End Sub

	Protected Overrides Sub OnMouseClick(ByVal e As System.Windows.Forms.MouseEventArgs)
		' With CheckOnClick, each click flips Checked, and checking forces Pressed; a plain button
		' leaves Pressed for Normal.
		If _CanSelect Then
			_IsSelected = Not _IsSelected
			If _IsSelected Then
				_State = VisualState.Pressed
			End If
		ElseIf _State = VisualState.Pressed Then
			_State = VisualState.Normal
		End If
		Me.Invalidate()
		MyBase.OnMouseClick(e)
	End Sub
	#End Region

	Public Property PaletteMode() As ThemeSource.PaletteMode
		Get
			Return _Style
		End Get
		Set(ByVal value As ThemeSource.PaletteMode)
			If _Style = value Then Return
			_Style = value
			' Auto clears the palette, which switches OnPaint to the standard Button drawing.
			If _Style = ThemeSource.PaletteMode.Auto Then
				Me.Palette = Nothing
			Else
				Me.Palette = ThemeSource.FromMode(_Style)
			End If
		End Set
	End Property

	Public Property Palette As ThemeSource
		Get
			Return _SlideItem
		End Get
		Set(ByVal value As ThemeSource)
			' There is no equality check, so assigning the same palette still refits, resets the
			' label area and repaints.
			_SlideItem = value
			ApplyFitToImage()
			ResetLabelRect()
			Me.Invalidate()
		End Set
	End Property

	Public Property FitToImage() As Boolean
		Get
			Return _FitToImage
		End Get
		Set(ByVal value As Boolean)
			If _FitToImage = value Then Return
			_FitToImage = value
			ApplyFitToImage()
			Me.Invalidate()
		End Set
	End Property

	Public Property CheckOnClick() As Boolean
		Get
			Return _CanSelect
		End Get
		Set(ByVal value As Boolean)
			Me._CanSelect = value
		End Set
	End Property

	Public Property Checked() As Boolean
		Get
			Return _IsSelected
		End Get
		Set(ByVal value As Boolean)
			' Changing Checked does not touch _State; OnPaint draws Down while it is set.
			If _IsSelected = value Then Return
			_IsSelected = value
			Me.Invalidate()
		End Set
	End Property

	Public ReadOnly Property CurrentState() As VisualState
		Get
			Return _State
		End Get
	End Property

	Public Property SourceImage() As Image
		Get
			Return Me.Image
		End Get
		Set(ByVal value As Image)
			Me.Image = value
			' The button owns only the greyed copy: it disposes the previous copy and builds a new
			' one from the assigned image, while the image itself is left to the caller.
			If _IconImage IsNot Nothing Then _IconImage.Dispose()
			If Me.Image Is Nothing Then
				_IconImage = Nothing
			Else
				_IconImage = ToolStripRenderer.CreateDisabledImage(Me.Image)
			End If
		End Set
	End Property
End Class
End Namespace
