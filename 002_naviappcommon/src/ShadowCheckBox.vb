' Draws a CheckBox by hand as a bevelled panel without a check glyph, so its state shows through
' the bevel alone. Unchecked paints raised; checked paints sunken, with a darker fill and text
' shifted one pixel. All colors come from the BackColor setter, which caches ARGB shades derived
' from one background color, and OnPaint reads only those caches plus Checked, Focused and
' Enabled. Focus and mouse events only invalidate, and toggling Checked is left to the base
' CheckBox. The constructor must run the BackColor and TextAlign setters once, since the shades,
' bevel width and alignments are zero until then.
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

''' -------------------------------------------------------------
''' <summary>
'''  影付きチェックボックス
''' </summary>
''' -------------------------------------------------------------
Public Class ShadowCheckBox
    Inherits CheckBox

    Private ReadOnly log4 As log4net.ILog =
        log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    ''' <summary>
    ''' Empty means no explicit color, so the getter falls back to the parent's or the default
    ''' background.
    ''' </summary>
    Private _BackColor As Color
    Private _TextAlign As ContentAlignment
    ''' <summary>
    ''' Horizontal and vertical StringAlignment values as integers, filled by the TextAlign setter
    ''' and copied into the StringFormat in OnPaint.
    ''' </summary>
    Private _Alignment As Integer
    Private _LineAlignment As Integer
    ''' <summary>
    ''' ARGB shades cached by the BackColor setter: On for the unchecked look, Off for the checked
    ''' look, Disable for text of a disabled control.
    ''' </summary>
    Private _OnBackColor, _OnShadowLight, _OnShadowDark As Integer
    Private _OffBackColor, _OffShadowLight, _OffShadowDark As Integer
    Private _DisableForeColor, _DisableForeShadowColor As Integer
    ''' <summary>
    ''' Loop limit for the bevel, 3 after the BackColor setter runs, giving four lines per edge.
    ''' </summary>
    Private _Elevate As Integer

    '/// -------------------------------------------------------------
    '''<summary>
    '''  コンストラクタ
    '''</summary>
    '''/// -------------------------------------------------------------
    Public Sub New()
        log4.Info("開始")

        ' The background is still painted before OnPaint draws over it.
        SetStyle(ControlStyles.Opaque, False)

        ' With no parent yet and _BackColor Empty, the getter yields DefaultBackColor, which is
        ' copied to the base and then run through the setter to fill the shades and _Elevate;
        ' _BackColor is no longer Empty afterwards.
        MyBase.BackColor = BackColor
        BackColor = BackColor

        ' The unset getter gives MiddleLeft here, so text starts Near horizontally and Center
        ' vertically.
        MyBase.TextAlign = TextAlign
        TextAlign = TextAlign
        log4.Info("終了")
    End Sub

    '/// -------------------------------------------------------------
    '''<summary>
    '''  ペイント
    '''</summary>
    '''/// -------------------------------------------------------------
    Protected Overrides Sub OnPaint(pevent As PaintEventArgs)
        Dim elevateRange As Integer

        pevent.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        ' One pixel smaller than the client area so edge lines at Width and Height stay visible;
        ' 120 x 24 gives 119 x 23.
        Dim drawRectangle As New Rectangle(0, 0, Me.ClientRectangle.Width - 1, Me.ClientRectangle.Height - 1)
        ' Checked takes the place of a mouse state, so the sunken look lasts as long as the box
        ' stays checked, not just while the mouse is held.
        Select Case Me.Checked
            Case False
                ''//チェックが無効　の場合

                ''//コントロールの背景色
                Using backBrush As New SolidBrush(Color.FromArgb(_OnBackColor))
                    pevent.Graphics.FillRectangle(backBrush, drawRectangle)
                End Using

                ''//コントロールの影色
                Using shadowLightPen As New Pen(Color.FromArgb(_OnShadowLight)),
                        shadowDarkPen As New Pen(Color.FromArgb(_OnShadowDark))
                    ' One inward ring per pass at offset e: top y = e, left x = e, bottom y =
                    ' Height - e, right x = Width - e; with _Elevate = 3 the bevel is four pixels
                    ' deep.
                    For elevateRange = 0 To _Elevate
                        pevent.Graphics.DrawLine(shadowLightPen, drawRectangle.Left, drawRectangle.Top + elevateRange, drawRectangle.Width - elevateRange, drawRectangle.Left + elevateRange)
                        pevent.Graphics.DrawLine(shadowLightPen, drawRectangle.Left + elevateRange, drawRectangle.Top, drawRectangle.Left + elevateRange, drawRectangle.Height - elevateRange)
                        pevent.Graphics.DrawLine(shadowDarkPen, drawRectangle.Left + elevateRange, drawRectangle.Height - elevateRange, drawRectangle.Width, drawRectangle.Height - elevateRange)
                        pevent.Graphics.DrawLine(shadowDarkPen, drawRectangle.Width - elevateRange, drawRectangle.Top + elevateRange, drawRectangle.Width - elevateRange, drawRectangle.Height)
                    Next
                End Using
            ' Checked: darker Off fill and swapped pens, dark top and left, light bottom and
            ' right.
            Case True
                ''//チェックが有効　の場合

                ''//コントロールの影色（押下時に表示する色を反転）
                ''//コントロールの背景色
                Using backBrush As New SolidBrush(Color.FromArgb(_OffBackColor))
                    pevent.Graphics.FillRectangle(backBrush, drawRectangle)
                End Using

                ''//コントロールの影色
                Using shadowLightPen As New Pen(Color.FromArgb(_OffShadowLight)),
                        shadowDarkPen As New Pen(Color.FromArgb(_OffShadowDark))
                    For elevateRange = 0 To _Elevate
                        pevent.Graphics.DrawLine(shadowDarkPen, drawRectangle.Left, drawRectangle.Top + elevateRange, drawRectangle.Width - elevateRange, drawRectangle.Left + elevateRange)
                        pevent.Graphics.DrawLine(shadowDarkPen, drawRectangle.Left + elevateRange, drawRectangle.Top, drawRectangle.Left + elevateRange, drawRectangle.Height - elevateRange)
                        pevent.Graphics.DrawLine(shadowLightPen, drawRectangle.Left + elevateRange, drawRectangle.Height - elevateRange, drawRectangle.Width, drawRectangle.Height - elevateRange)
                        pevent.Graphics.DrawLine(shadowLightPen, drawRectangle.Width - elevateRange, drawRectangle.Top + elevateRange, drawRectangle.Width - elevateRange, drawRectangle.Height)
                    Next
                End Using
        End Select

        ''//フォーカスがある場合
        If (Me.Focused) Then
            ''//フォーカス枠
            Using boofo As New Pen(Color.Gray)
                Dim focusRectangle = drawRectangle
                ' Keeps the focus frame inside the bevel by shrinking _Elevate + 1 = 4 pixels per
                ' side.
                focusRectangle.Inflate(0 - (_Elevate + 1), 0 - (_Elevate + 1))
                ControlPaint.DrawFocusRectangle(pevent.Graphics, focusRectangle)
            End Using
        End If

        ''//テキスト
        Using sf As New StringFormat
            sf.Alignment = _Alignment
            sf.LineAlignment = _LineAlignment
            ' Text uses the full client area rather than drawRectangle.
            Dim textRectangle As Rectangle = Me.ClientRectangle
            Select Case Me.Checked
                Case False
                Case True
                    ' Shifts text one pixel right and down while checked.
                    textRectangle.X += 1
                    textRectangle.Y += 1
            End Select
            ' A disabled control gets a shadow copy one more pixel right and down, then the offset
            ' is undone before the main text is drawn.
            If (False = Me.Enabled) Then
                ''//コントロールが無効の場合、コントロールの影色
                textRectangle.X += 1
                textRectangle.Y += 1
                Using shadowBrush As New SolidBrush(CType(IIf(Me.Enabled, Me.ForeColor, Color.FromArgb(_DisableForeShadowColor)), Color))
                    pevent.Graphics.DrawString(MyBase.Text, Me.Font, shadowBrush, textRectangle, sf)
                End Using
                textRectangle.X -= 1
                textRectangle.Y -= 1
            End If
            ' ForeColor when enabled, otherwise the shade derived from the background.
            Using foreBrush As New SolidBrush(CType(IIf(Me.Enabled, Me.ForeColor, Color.FromArgb(_DisableForeColor)), Color))
                pevent.Graphics.DrawString(MyBase.Text, Me.Font, foreBrush, textRectangle, sf)
            End Using
        End Using
    End Sub

    '/// -------------------------------------------------------------
    '''<summary>
    '''  フォーカスを取得
    '''</summary>
    '''/// -------------------------------------------------------------
    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        MyBase.OnEnter(e)
        ' Repaints so the focus frame follows Focused.
        Me.Invalidate()
    End Sub

    '/// -------------------------------------------------------------
    '''<summary>
    '''  フォーカスを失う
    '''</summary>
    '''/// -------------------------------------------------------------
    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        MyBase.OnLeave(e)
        Me.Invalidate()
    End Sub

    '/// -------------------------------------------------------------
    '''<summary>
    '''  マウス入場
    '''</summary>
    '''/// -------------------------------------------------------------
    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        MyBase.OnMouseEnter(e)
        ' Only repaints; the drawing never depends on mouse position.
        Me.Invalidate()
    End Sub

    '/// -------------------------------------------------------------
    '''<summary>
    '''  マウス離場
    '''</summary>
    '''/// -------------------------------------------------------------
    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        MyBase.OnMouseLeave(e)
        Me.Invalidate()
    End Sub

    '/// -------------------------------------------------------------
    '''<summary>
    '''  マウスボタン押下
    '''</summary>
    '''/// -------------------------------------------------------------
    Protected Overrides Sub OnMouseDown(mevent As MouseEventArgs)
        log4.Info("開始")
        MyBase.OnMouseDown(mevent)
        ' Only repaints after the base handler; the look depends on Checked, not on the button
        ' being held.
        Me.Invalidate()
        log4.Info("終了")
    End Sub

    '/// -------------------------------------------------------------
    '''<summary>
    '''  マウスボタン押上
    '''</summary>
    '''/// -------------------------------------------------------------
    Protected Overrides Sub OnMouseUp(mevent As MouseEventArgs)
        log4.Info("開始")
        MyBase.OnMouseUp(mevent)
        Me.Invalidate()
        log4.Info("終了")
    End Sub

    '/// -------------------------------------------------------------
    '''<summary>
    '''  プロパティ　背景色
    '''</summary>
    '''/// -------------------------------------------------------------
    Public Shadows Property BackColor As Color
        Get
            ' Explicit color first, then the parent's BackColor, then DefaultBackColor.
            If _BackColor <> Color.Empty Then
                Return _BackColor
            End If
            If Not (Me.Parent Is Nothing) Then
                Return Me.Parent.BackColor
            End If
            Return DefaultBackColor
        End Get
        Set(value As Color)
            ' Reads back through the getter after storing value, so Empty derives the shades from
            ' the parent or default. Brightness shifts with clamping: light edges +0.2, dark edges
            ' -0.2, checked fill -0.1, disabled text -0.25, its shadow +0.1; brightness 0.9 gives
            ' a light edge of 0.98 because 1.1 exceeds 1.0.
            With (New HSBtoRGB)
                _BackColor = value
                _OnBackColor = BackColor.ToArgb()
                _OnShadowLight = .RGB(BackColor.GetHue(), BackColor.GetSaturation(), IIf(1.0F < BackColor.GetBrightness() + 0.2F, 0.98F, BackColor.GetBrightness() + 0.2F))
                _OnShadowDark = .RGB(BackColor.GetHue(), BackColor.GetSaturation(), IIf(0.0F > BackColor.GetBrightness() - 0.2F, 0.02F, BackColor.GetBrightness() - 0.2F))
                _OffBackColor = .RGB(BackColor.GetHue(), BackColor.GetSaturation(), IIf(0.0F > BackColor.GetBrightness() - 0.1F, 0.02F, BackColor.GetBrightness() - 0.1F))
                _OffShadowLight = .RGB(BackColor.GetHue(), BackColor.GetSaturation(), IIf(1.0F < BackColor.GetBrightness() + 0.2F, 0.98F, BackColor.GetBrightness() + 0.2F))
                _OffShadowDark = .RGB(BackColor.GetHue(), BackColor.GetSaturation(), IIf(0.0F > BackColor.GetBrightness() - 0.2F, 0.02F, BackColor.GetBrightness() - 0.2F))
                _DisableForeColor = .RGB(BackColor.GetHue(), BackColor.GetSaturation(), IIf(0.02F > BackColor.GetBrightness() - 0.25F, 0.02F, BackColor.GetBrightness() - 0.25F))
                _DisableForeShadowColor = .RGB(BackColor.GetHue(), BackColor.GetSaturation(), IIf(0.98F < BackColor.GetBrightness() + 0.1F, 0.98F, BackColor.GetBrightness() + 0.1F))
                _Elevate = 3
            End With
            ' MyBase.BackColor is not updated here, so access through a CheckBox or Control
            ' reference still sees the value copied in the constructor.
            Me.Invalidate()
        End Set
    End Property

    '/// -------------------------------------------------------------
    '''<summary>
    '''  背景色をリセット
    '''</summary>
    '''/// -------------------------------------------------------------
    Public Overrides Sub ResetBackColor()
        ' Returns to the derived colors and makes ShouldSerializeBackColor return False.
        BackColor = Color.Empty
    End Sub

    ''' <summary>
    ''' Designer hook paired with ResetBackColor; True only while an explicit color is stored.
    ''' </summary>
    Private Function ShouldSerializeBackColor() As Boolean
        log4.Info("開始")
        log4.Debug(Replace("戻り値={0}", "{0}", (_BackColor <> Color.Empty).ToString))
        Return _BackColor <> Color.Empty
    End Function
    '/// -------------------------------------------------------------
    '''<summary>
    '''  プロパティ　テキスト整列
    '''</summary>
    '''/// -------------------------------------------------------------
    Public Shadows Property TextAlign As ContentAlignment
        Get
            ' 0 marks an unset value; the default MiddleLeft differs from ShadowButton's
            ' MiddleCenter.
            If _TextAlign <> 0 Then
                Return _TextAlign
            End If
            Return ContentAlignment.MiddleLeft
        End Get
        Set(value As ContentAlignment)
            _TextAlign = value
            ' Horizontal alignment from the column; values outside the nine members keep the
            ' previous setting.
            Select Case value
                Case ContentAlignment.BottomCenter,
                     ContentAlignment.MiddleCenter,
                     ContentAlignment.TopCenter
                    _Alignment = StringAlignment.Center
                Case ContentAlignment.BottomLeft,
                    ContentAlignment.MiddleLeft,
                    ContentAlignment.TopLeft
                    _Alignment = StringAlignment.Near
                Case ContentAlignment.BottomRight,
                    ContentAlignment.MiddleRight,
                    ContentAlignment.TopRight
                    _Alignment = StringAlignment.Far
            End Select
            ' Vertical alignment from the row; TopRight gives Far horizontally and Near
            ' vertically.
            Select Case (value)
                Case ContentAlignment.BottomCenter,
                    ContentAlignment.BottomLeft,
                    ContentAlignment.BottomRight
                    _LineAlignment = StringAlignment.Far
                Case ContentAlignment.MiddleCenter,
                    ContentAlignment.MiddleLeft,
                    ContentAlignment.MiddleRight
                    _LineAlignment = StringAlignment.Center
                Case ContentAlignment.TopCenter,
                    ContentAlignment.TopLeft,
                    ContentAlignment.TopRight
                    _LineAlignment = StringAlignment.Near
            End Select
            Me.Invalidate()
        End Set
    End Property
End Class
