' A radio button that paints itself as a flat, bevelled tile, with every colour derived from one
' background colour. Setting BackColor computes the on and off background, the bevel light and
' dark colours and the disabled text colours through HSBtoRGB, and stores them as ARGB integers
' for OnPaint to read. Setting TextAlign likewise stores the horizontal and vertical alignment
' pair OnPaint uses. The constructor runs both setters once, so these fields are filled before the
' first paint. Focus and mouse overrides only request repaints.
Imports System.Drawing.Drawing2D '//SoomthingMode
Public Class ShadowRadioButton
    Inherits RadioButton

    ''' <summary>
    ''' Logger keyed to the declaring type, shared by every instance of the class.
    ''' </summary>
    Private ReadOnly log4 As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    Dim drawMouseState As MouseState

#Region "親クラスから格納するフィールド"
    ''' <summary>
    ''' Empty until BackColor is assigned. The getter treats Empty as "not set" and falls back to
    ''' the parent or the default colour.
    ''' </summary>
    Private _BackColor As Color
    Private _TextAlign As ContentAlignment

#End Region
#Region "原因わかんない:Designerに追加しているフィールド"
    ''' <summary>
    ''' Integer forms of StringAlignment (0 Near, 1 Center, 2 Far), filled only by the TextAlign
    ''' setter.
    ''' </summary>
    Private _Alignment As Integer
    Private _LineAlignment As Integer
#End Region
#Region "SetColor:Designerに追加しているフィールド"
    ''' <summary>
    ''' Colours kept as ARGB integers. They are rebuilt together by the BackColor setter and turned
    ''' back into Color values in OnPaint.
    ''' </summary>
    Private _OnBackColor As Integer
    Private _OnShadowLight As Integer
    Private _OnShadowDark As Integer
    Private _OffBackColor As Integer
    Private _OffShadowLight As Integer
    Private _OffShadowDark As Integer
    Private _DisableForeColor As Integer
    Private _DisableForeShadowColor As Integer
    Private _Elevate As Integer
#End Region
#Region "コンストラクタ"
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        log4.Info("開始")
        ' Turning Opaque off lets the base class paint a background before OnPaint draws the tile.
        Me.SetStyle(System.Windows.Forms.ControlStyles.Opaque, False)
        ' The parent is still Nothing here, so the getter yields Control.DefaultBackColor.
        ' Assigning it through the shadowing setter fills all derived colour fields.
        MyBase.BackColor = Me.BackColor
        BackColor = Me.BackColor
        ' _TextAlign is still 0, so the getter returns MiddleLeft and the setter stores _Alignment
        ' 0 and _LineAlignment 1.
        MyBase.TextAlign = Me.TextAlign
        TextAlign = Me.TextAlign
        log4.Info("終了")
    End Sub
#End Region
#Region "描画"
    Protected Overrides Sub OnPaint(ByVal pevent As PaintEventArgs)

        Dim bCase As Boolean = True
        pevent.Graphics.SmoothingMode = SmoothingMode.AntiAlias

        Dim drawRect As Rectangle
        ' Width and height are reduced by 1 so the right and bottom lines stay inside the client
        ' area. For a 100×30 control this gives a rect of 0,0 to 99,29.
        drawRect = New Rectangle(0, 0, Me.ClientRectangle.Width - 1, Me.ClientRectangle.Height - 1)

        ' When checked, the light pen takes the top and left edges and the dark pen takes the
        ' bottom and right. The unchecked branch swaps them, so the bevel looks raised in one
        ' state and sunk in the other.
        Select Case Me.Checked
            Case True
                '◆どーしてもIncなSelectCaseから抜けられないので
                '	Me.BackColor="Transparent"で項目を作り、設定。
                '	わかりにくいっちゅーの！

                '---------------------------------------------------------------------
                'Background
                Using brush As New SolidBrush(Color.FromArgb(_OnBackColor))
                    pevent.Graphics.FillRectangle(brush, drawRect)
                End Using

                '---------------------------------------------------------------------
                'Shadow
                Using shadowLight As New Pen(Color.FromArgb(_OnShadowLight))
                    Using shadowDark As New Pen(Color.FromArgb(_OnShadowDark))
                        ' Each pass draws one pixel row per edge, giving a four-pixel bevel. For
                        ' the 99×29 rect with i=2: top from (0,2) to (97,2), left from (2,0) to
                        ' (2,27), bottom from (2,27) to (99,27), right from (97,2) to (97,29).
                        For i As Integer = 0 To 3
                            pevent.Graphics.DrawLine(shadowLight, drawRect.Left, drawRect.Top + i, drawRect.Width - i, drawRect.Left + i)
                            pevent.Graphics.DrawLine(shadowLight, drawRect.Left + i, drawRect.Top, drawRect.Left + i, drawRect.Height - i)
                            pevent.Graphics.DrawLine(shadowDark, drawRect.Left + i, drawRect.Height - i, drawRect.Width, drawRect.Height - i)
                            pevent.Graphics.DrawLine(shadowDark, drawRect.Width - i, drawRect.Top + i, drawRect.Width - i, drawRect.Height)
                        Next i
                    End Using
                End Using

            Case False

                '---------------------------------------------------------------------
                'Background
                Using brush As New SolidBrush(Color.FromArgb(_OffBackColor))
                    ' The off background is 0.1 darker in brightness than the on background, which
                    ' is the raw BackColor.
                    pevent.Graphics.FillRectangle(brush, drawRect)
                End Using

                '---------------------------------------------------------------------
                'Shadow
                Using shadowLight As New Pen(Color.FromArgb(_OffShadowLight))
                    Using shadowDark As New Pen(Color.FromArgb(_OffShadowDark))
                        For i As Integer = 0 To 3
                            pevent.Graphics.DrawLine(shadowDark, drawRect.Left, drawRect.Top + i, drawRect.Width - i, drawRect.Left + i)
                            pevent.Graphics.DrawLine(shadowDark, drawRect.Left + i, drawRect.Top, drawRect.Left + i, drawRect.Height - i)
                            pevent.Graphics.DrawLine(shadowLight, drawRect.Left + i, drawRect.Height - i, drawRect.Width, drawRect.Height - i)
                            pevent.Graphics.DrawLine(shadowLight, drawRect.Width - i, drawRect.Top + i, drawRect.Width - i, drawRect.Height)
                        Next i
                    End Using
                End Using
        End Select

        If Me.Focused Then

            Using b_pen As New Pen(Color.Gray)
                Dim focusRect As Rectangle = drawRect

                ' Shrinking by 4 on each side keeps the dotted focus frame inside the four-pixel
                ' bevel.
                focusRect.Inflate(-4, -4) '//ちょっとだけ縮小
                System.Windows.Forms.ControlPaint.DrawFocusRectangle(pevent.Graphics, focusRect)
            End Using

        End If

        Using SF As New StringFormat
            ' The integer fields are assigned straight to the StringAlignment properties, so their
            ' values must match that enum's members.
            SF.Alignment = _Alignment
            SF.LineAlignment = _LineAlignment

            '---------------------------------------------------------------------
            'Text
            Dim textRect As Rectangle = Me.ClientRectangle
            Select Case Me.Checked
                ' A checked button shifts its text one pixel right and down, matching the pressed
                ' look.
                Case True
                    '押された時にちょっぴりずらす。
                    '少しでも情報量を増やすために使用
                    textRect.X += 1
                    textRect.Y += 1
                Case False
                    'DO NOT ANY THING!!!!!!!!!!!!!!
            End Select

            '---------------------------------------------------------------------
            '透かし処理,Disabledフォント色,disableになるときoffsetするやつす										
            If Me.Enabled = False Then
                ' In a disabled state the text is first drawn one pixel further right and down in
                ' the shadow colour, then drawn again at the normal position. This gives an
                ' embossed look.
                textRect.X += 1
                textRect.Y += 1
                ' Enabled is False inside this branch, so the brush always gets
                ' _DisableForeShadowColor.
                Using brush As New SolidBrush(IIf(Me.Enabled = True, Me.ForeColor, Color.FromArgb(_DisableForeShadowColor)))
                    pevent.Graphics.DrawString(Me.Text, Me.Font, brush, textRect, SF)
                End Using
                ' Undoing the offset makes the second DrawString land where enabled text would.
                textRect.X -= 1
                textRect.Y -= 1
            End If
            '---------------------------------------------------------------------
            Using brush As New SolidBrush(IIf(Me.Enabled = True, Me.ForeColor, Color.FromArgb(_DisableForeColor)))
                pevent.Graphics.DrawString(Me.Text, Me.Font, brush, textRect, SF)
            End Using
        End Using
    End Sub
#End Region
#Region "マウスイベント処理"
    ''' <summary>
    ''' Focus and mouse transitions only invalidate; OnPaint reads Focused and Checked directly.
    ''' </summary>
    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        MyBase.OnEnter(e)
        Me.Invalidate()
    End Sub
    '# enterevent or mouseupだとclickイベントを呼ばない？？？
    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        MyBase.OnLeave(e)
        Me.Invalidate()
    End Sub
    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        MyBase.OnMouseEnter(e)
        Me.Invalidate()
    End Sub
    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        MyBase.OnMouseLeave(e)
        Me.Invalidate()
    End Sub
    Protected Overrides Sub OnMouseDown(ByVal mevent As MouseEventArgs)
        log4.Info("開始")

        MyBase.OnMouseDown(mevent)
        ' drawMouseState records the last mouse phase. On release it becomes Enter or Leave,
        ' depending on whether the pointer is still inside the client rectangle.
        drawMouseState = MouseState.Down
        Me.Invalidate()
        log4.Info("終了")
    End Sub
    Protected Overrides Sub OnMouseUp(ByVal mevent As MouseEventArgs)
        log4.Info("開始")
        MyBase.OnMouseUp(mevent)
        If Me.ClientRectangle.Contains(mevent.Location) Then
            drawMouseState = MouseState.Enter
        Else
            drawMouseState = MouseState.Leave
        End If
        Me.Invalidate()
        log4.Info("終了")
    End Sub
#End Region
#Region "レイヤー背景色"
    ''' <summary>
    ''' Overloads shadows the base BackColor, so code holding the control as a RadioButton reaches
    ''' the base property instead.
    ''' </summary>
    Public Overloads Property BackColor As Color
        Get
            ' Fallback order: explicit value, then parent colour, then the system default.
            If _BackColor <> Color.Empty Then
                Return _BackColor
            ElseIf Not Me.Parent Is Nothing Then
                Return Me.Parent.BackColor
            Else
                Return Control.DefaultBackColor
            End If
        End Get
        Set(ByVal Value As Color)
            ' The rest of the setter reads BackColor through the getter. Assigning Color.Empty
            ' therefore derives colours from the parent or default colour.
            Dim HSBtoRGB As New HSBtoRGB
            _BackColor = Value
            '---------------------------------------------------------------------
            'Background/Shadow
            _OnBackColor = BackColor.ToArgb()
            ' Brightness is shifted ±0.2 and clamped to 0.98 or 0.02. For brightness 0.9, the
            ' light value is 0.98 (1.1 exceeds 1) and the dark value is 0.7.
            _OnShadowLight = HSBtoRGB.RGB(BackColor.GetHue, BackColor.GetSaturation, IIf(1 < BackColor.GetBrightness + 0.2F, 0.98F, BackColor.GetBrightness + 0.2F))
            _OnShadowDark = HSBtoRGB.RGB(BackColor.GetHue, BackColor.GetSaturation, IIf(0 > BackColor.GetBrightness - 0.2F, 0.02F, BackColor.GetBrightness - 0.2F))

            ' Off background is brightness −0.1. From 0.9 that gives 0.8; from 0.05 the result
            ' would be negative, so 0.02 is used.
            _OffBackColor = HSBtoRGB.RGB(BackColor.GetHue, BackColor.GetSaturation, IIf(0 > BackColor.GetBrightness - 0.1F, 0.02F, BackColor.GetBrightness - 0.1F))
            _OffShadowLight = HSBtoRGB.RGB(BackColor.GetHue, BackColor.GetSaturation, IIf(1 < BackColor.GetBrightness + 0.2F, 0.98F, BackColor.GetBrightness + 0.2F))
            _OffShadowDark = HSBtoRGB.RGB(BackColor.GetHue, BackColor.GetSaturation, IIf(0 > BackColor.GetBrightness - 0.2F, 0.02F, BackColor.GetBrightness - 0.2F))
            '---------------------------------------------------------------------
            'Disabled Shadow
            _DisableForeColor = HSBtoRGB.RGB(ForeColor.GetHue, ForeColor.GetSaturation, IIf(0.02F > BackColor.GetBrightness - 0.25F, 0.02F, BackColor.GetBrightness - 0.25F))
            ' Disabled colours keep the ForeColor hue and saturation but take their brightness
            ' from BackColor: −0.25 for the text and +0.1 for its shadow, each clamped to
            ' 0.02–0.98.
            _DisableForeShadowColor = HSBtoRGB.RGB(ForeColor.GetHue, ForeColor.GetSaturation, IIf(0.98F < BackColor.GetBrightness + 0.1F, 0.98F, BackColor.GetBrightness + 0.1F))
            _Elevate = 3

            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Lets the designer's Reset command clear the explicit colour.
    ''' </summary>
    Public Overrides Sub ResetBackColor()
        BackColor = Color.Empty
    End Sub
    ''' <summary>
    ''' Designer serialization convention: BackColor is written only while an explicit colour is
    ''' stored.
    ''' </summary>
    Private Function ShouldSerializeBackColor() As Boolean
        log4.Info("開始")
        log4.Debug(Replace("戻り値={0}", "{0}", (_BackColor <> Color.Empty).ToString))
        Return _BackColor <> Color.Empty
    End Function
#End Region
#Region "テキスト配置"
    '◆Designerに云わせるとバグ有:recreatehandle　バグ？引っかからずにダイレクトに再描画する？
    Public Overloads Property TextAlign As ContentAlignment
        Get
            ' 0 is not a ContentAlignment member, so it marks "unset" and MiddleLeft is used.
            If _TextAlign <> 0 Then
                Return _TextAlign
            Else
                Return ContentAlignment.MiddleLeft
            End If
        End Get
        Set(ByVal Value As ContentAlignment)
            _TextAlign = Value
            '/************************************************************************************************/
            '追加y  _Alignment,_LineAlignment:OnPaintでviewメンバで使いたかったため
            Select Case Value
                ' Only the horizontal part (Left, Center, Right) is picked out here. A value
                ' outside the nine members leaves the previous _Alignment unchanged.
                Case ContentAlignment.BottomCenter, ContentAlignment.MiddleCenter, ContentAlignment.TopCenter
                    _Alignment = 1
                Case ContentAlignment.BottomLeft, ContentAlignment.MiddleLeft, ContentAlignment.TopLeft
                    _Alignment = 0
                Case ContentAlignment.BottomRight, ContentAlignment.MiddleRight, ContentAlignment.TopRight
                    _Alignment = 2
            End Select
            ' Top, Middle and Bottom map to Near, Center and Far for the vertical line alignment.
            Select Case Value
                Case ContentAlignment.BottomCenter, ContentAlignment.BottomLeft, ContentAlignment.BottomRight
                    _LineAlignment = 2
                Case ContentAlignment.MiddleCenter, ContentAlignment.MiddleLeft, ContentAlignment.MiddleRight
                    _LineAlignment = 1
                Case ContentAlignment.TopCenter, ContentAlignment.TopLeft, ContentAlignment.TopRight
                    _LineAlignment = 0
            End Select
            '/************************************************************************************************/
            Me.Invalidate()
        End Set
    End Property
#End Region
#Region "MouseState"
    Private Enum MouseState
        '//Enum列挙体・・独自の型を宣言する際に用いる。 

        Leave = 0
        Enter = 1
        Down = 2
    End Enum
#End Region
End Class
''' <summary>
''' Converts hue (degrees), saturation and lightness in 0–1, as returned by Color.GetHue,
''' GetSaturation and GetBrightness, into an opaque ARGB integer.
''' </summary>
Class HSBtoRGB
    Private ReadOnly log4 As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    Function RGB(ByVal sngHue As Single, ByVal sngSaturation As Single, ByVal sngBrightness As Single) As Integer
        'HSBをRGBに変換 
        Dim R, G, B, sngSone, sngVihi As Single
        '中間値の計算
        If (sngBrightness <= 0.5) Then
            ' sngVihi is the upper channel value and sngSone the lower one. Each channel ends
            ' between the two.
            sngVihi = sngBrightness * (1 + sngSaturation)
        Else
            sngVihi = sngBrightness + sngSaturation - sngBrightness * sngSaturation
        End If
        sngSone = (2 * sngBrightness) - sngVihi
        '色合いごとのRGB成分の計算 
        If (sngSaturation = 0) Then
            ' Zero saturation gives a grey with all channels equal to the brightness.
            R = sngBrightness : G = sngBrightness : B = sngBrightness
        Else
            ' Red and blue sample the hue curve 120 degrees either side of green. Example: hue 0,
            ' saturation 1, brightness 0.5 gives sngVihi 1 and sngSone 0, so R = GetRGB(120) = 1,
            ' G = GetRGB(0) = 0 and B = GetRGB(240) = 0. The result is opaque red.
            R = GetRGB(sngHue + 120, sngSone, sngVihi)
            G = GetRGB(sngHue, sngSone, sngVihi)
            B = GetRGB(sngHue - 120, sngSone, sngVihi)
        End If
        '8ビットRGBに変換 
        If R > 1 Then R = 1 '//1超えたら１ 
        If G > 1 Then G = 1
        If B > 1 Then B = 1
        ' Alpha is fixed at 255. Channels are scaled to 0–255 and rounded by CInt.
        RGB = Color.FromArgb(255, CInt(R * 255), CInt(G * 255), CInt(B * 255)).ToArgb
    End Function
    Private Function GetRGB(ByVal hh As Single, ByVal mm1 As Single, ByVal mm2 As Single) As Single
        '色合いからRGB成分を取得 
        'outer ***RGB()
        '値検証:色合い値の補正 
        Do While hh < 0 : hh = hh + 360 : Loop
        ' The hue is wrapped into 0–360, so the ±120 offsets from RGB land on the curve below.
        Do While hh > 360 : hh = hh - 360 : Loop
        '値検証、および値の計算 
        If hh < 60 Then
            ' 0–60 degrees ramps from mm1 up to mm2.
            GetRGB = mm1 + ((mm2 - mm1) * hh / 60)
        End If
        ' 60–180 holds at mm2, and 180–240 ramps back down. From 240 through 360, including
        ' exactly 360, the result is mm1.
        If hh >= 60 And hh < 180 Then
            GetRGB = mm2
        End If
        If hh >= 180 And hh < 240 Then
            GetRGB = mm1 + ((mm2 - mm1) * (240 - hh) / 60)
        End If
        If hh >= 240 And hh <= 360 Then
            GetRGB = mm1
        End If
    End Function
End Class
