' Provides a shared base window that shows a screen title, a trace bar of up to five captions in
' the header panel, a clock label, and a handler that locks the workstation, and it also blocks
' moving the window through the system menu. Derived forms fill lstTraceCaption first and then
' call SetTitle, which reads that list to show, hide and color the matching header controls. The
' clock label is refreshed both by the timer and on every paint of the form.
Imports System.Reflection

Public Class BaseForm

    ''' <summary>
    ''' The logger is created in BaseForm's own field initializer, so its name comes from BaseForm
    ''' even when a derived form is running.
    ''' </summary>
    Private ReadOnly log4 As log4net.ILog = _
      log4net.LogManager.GetLogger( _
       System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    '  フォームに設定するためのトレースバーのラベルコレクション
    '　※必ず画面設計順に配列内にラベルを格納下こと
    '   （例：'               Me.lblTrace_0, Me.lblTrace_1, Me.lblTrace_2, Me.lblTrace_3, Me.lblTrace_4）
    '     コンソール画面のメニューから呼ばれるフォームの場合はlstTraceCaptionの0番目にのみ値を設定する
    Public lstTraceCaption As New List(Of strctListTraceCaption)( _
        {New strctListTraceCaption(String.Empty, False), _
         New strctListTraceCaption(String.Empty, False), _
         New strctListTraceCaption(String.Empty, False), _
         New strctListTraceCaption(String.Empty, False), _
         New strctListTraceCaption(String.Empty, False)})


    ' 色定数 
    Private ReadOnly TRACELABEL_FORECOLOR_INACTIVE As Color = System.Drawing.SystemColors.ControlDark
    ''' <summary>
    ''' SetTitle paints the entry marked current in this color and every other visible entry in the
    ''' ControlDark color above.
    ''' </summary>
    Private ReadOnly TRACELABEL_FORECOLOR_ACTIVE As Color = Color.Blue

    '*********************************************************************************-
    'Method     : SetTitle
    'PARAMETER  : strTitle      :　画面のタイトル
    '             strFormTitle  :   フォームのタイトル
    'RETURN     :
    'PURPOSE    : 各フォームの初期処理
    '*********************************************************************************
    Public Sub SetTitle(ByVal strTitle As String, ByVal strFormTitle As String)
        ' Any exception, such as a missing header control, is logged at Fatal and swallowed, so
        ' the header can be left partly updated.
        Try
            log4.Info("開始")
            ' The placeholders are filled by nested Replace calls, e.g. strTitle "Menu" gives
            ' "パラメータ strTitle=Menu".
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strTitle"), "{1}", strTitle))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strFormTitle"), "{1}", strFormTitle))

            '------------------------------------------------------------------------------------
            '   フォームタイトルを設定する
            '------------------------------------------------------------------------------------
            Me.Text = strFormTitle
            Me.lblTitle.Text = strTitle
            '------------------------------------------------------------------------------------
            '   トレースバーにヘッダーのコレクションをセットする
            '	　※開始処理は必ず最初に行うこと
            '------------------------------------------------------------------------------------
            Dim _sTraceLabelName As String = "rdBtnTrace_"
            ' Entry i maps to rdBtnTrace_i, and the arrow in front of it maps to
            ' lblTraceArrow_(i-1), so entry 0 has no arrow.
            Dim _sTraceArrowLabelName As String = "lblTraceArrow_"
            Dim _TraceLable As Control = Nothing
            Dim _TraceArror As Label = Nothing

            With Me
                ' Example: captions "A", "B", "", "", "" show rdBtnTrace_0 and rdBtnTrace_1 with
                ' lblTraceArrow_0, and hide rdBtnTrace_2 to rdBtnTrace_4 with lblTraceArrow_1 to
                ' lblTraceArrow_3.
                For i As Integer = 0 To .lstTraceCaption.Count() - 1
                    ' A name lookup that finds no control returns Nothing, and the next use of it
                    ' throws into the Catch below.
                    _TraceLable = .plHeader.Controls.Item(_sTraceLabelName & i.ToString())
                    _TraceArror = Nothing
                    If i <> 0 Then
                        '   ヘッダーのトレース矢印が0以外の場合は矢印ラベルを取得
                        _TraceArror = CType(.plHeader.Controls.Item(_sTraceArrowLabelName & (i - 1).ToString()), Label)
                    End If

                    ' The text and color are reset first so that nothing from an earlier SetTitle
                    ' call stays on a label that is about to be hidden.
                    _TraceLable.Text = "" : _TraceLable.ForeColor = TRACELABEL_FORECOLOR_INACTIVE
                    ' Captions made only of spaces count as empty, and a caption of Nothing makes
                    ' Trim throw.
                    If .lstTraceCaption(i).Caption.Trim().Equals(String.Empty) = False Then
                        '   ヘッダーのトレース名称が空白以外はラベルとヘッダーのトレース矢印を表示して値を設定する
                        _TraceLable.Visible = True
                        If .lstTraceCaption(i).blnCurrent = False Then
                            '   BooleanがFalseの場合はグレーアウト設定にする
                            _TraceLable.ForeColor = TRACELABEL_FORECOLOR_INACTIVE
                        Else
                            '   BooleanがTrueの場合は青色に設定にする
                            _TraceLable.ForeColor = TRACELABEL_FORECOLOR_ACTIVE
                        End If
                        _TraceLable.Text = .lstTraceCaption(i).Caption
                        If Not _TraceArror Is Nothing Then
                            _TraceArror.Visible = True
                        End If
                    Else
                        '   ヘッダーのトレース名称が空の場合はラベルとヘッダーのトレース矢印を非表示にする
                        _TraceLable.Visible = False
                        If Not _TraceArror Is Nothing Then
                            _TraceArror.Visible = False
                        End If
                    End If
                Next i
            End With

            log4.Info("終了")
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
        End Try
    End Sub


    '*********************************************************************************-
    'Method     : timerBaseForm_Tick
    'PARAMETER  : sender:　イベント発生オブジェクト
    '             e:   　　イベント引数
    'RETURN     : none
    'PURPOSE    : タイマー処理
    '*********************************************************************************
    Private Sub timerBaseForm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerBaseForm.Tick
        ' Each tick rewrites the clock to minute precision, so the timer interval sets how late
        ' the display can lag.
        log4.Info("開始")
        ' 現在の日付をセット
        Me.lblDateTime.Text = Date.Now().ToString("yyyy/MM/dd HH:mm")
        log4.Info("終了")
    End Sub

    '*********************************************************************************-
    'Method     : btnLeave_Click
    'PARAMETER  : sender:　イベント発生オブジェクト
    '             e:   　　イベント引数
    'RETURN     : none
    'PURPOSE    : ログアウト処理
    '*********************************************************************************
    Private Sub btnLeave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The Boolean returned by LockWorkStation is not checked, so a failed lock request leaves
        ' no trace in the log.
        Try
            log4.Info("開始")
            log4.Info("ボタン押下")
            'ログオフ処理を行う
            LockWorkStation()
            log4.Info("終了")
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
        End Try
    End Sub

    '
    'ワークステーションをロックする Win32 関数
    '
    Private Declare Function LockWorkStation Lib "user32" Alias "LockWorkStation" () As Boolean

    '*********************************************************************************
    'Method     : BaseForm_Paint
    'PARAMETER  : sender:　イベント発生オブジェクト
    '             e:   　　イベント引数
    'RETURN     :
    'PURPOSE    : 現在のシステム日付をセット
    '*********************************************************************************
    Private Sub BaseForm_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Setting the clock here as well means it already shows the time when the form is first
        ' drawn, before any timer tick.
        log4.Info("開始")
        ' 現在の日付をセット
        Me.lblDateTime.Text = Date.Now().ToString("yyyy/MM/dd HH:mm")
        log4.Info("終了")
    End Sub


    '*********************************************************************************-
    'Method     : BaseForm_Laod
    'PARAMETER  : sender:　イベント発生オブジェクト
    '             e:   　　イベント引数
    'RETURN     :
    'PURPOSE    : 前景色を設定する
    '*********************************************************************************
    Private Sub BaseForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        log4.Info("開始")

        ' Only lblTraceArrow_0 to lblTraceArrow_2 are recolored here; the other header labels keep
        ' their designer colors.
        Me.lblOffice.ForeColor = Constants.COLORS.LABEL_OFFICE_FORECOLOR
        Me.lblDateTime_.ForeColor = Constants.COLORS.LABEL_OFFICE_FORECOLOR
        Me.lblDateTime.ForeColor = Constants.COLORS.LABEL_OFFICE_FORECOLOR
        Me.lblTraceArrow_0.ForeColor = Constants.COLORS.LABEL_OFFICE_FORECOLOR
        Me.lblTraceArrow_1.ForeColor = Constants.COLORS.LABEL_OFFICE_FORECOLOR
        Me.lblTraceArrow_2.ForeColor = Constants.COLORS.LABEL_OFFICE_FORECOLOR

        log4.Info("終了")

    End Sub
    ' //////////////////////////////////////////////////////
    '
    'ウィンドウメッセージを処理する WndProc()
    '
    Private Const WM_SYSCOMMAND As Integer = &H112
    Private Const SC_MOVE As Integer = &HF010
    ''' <summary>
    ''' The low four bits of WParam carry extra system data, so they are masked off before the
    ''' comparison, e.g. &amp;HF012 &amp; &amp;HFFF0 = &amp;HF010 = SC_MOVE.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_SYSCOMMAND Then
            If ((m.WParam.ToInt32() And &HFFF0) = SC_MOVE) Then
                ' Returning without calling the base procedure discards the move request, so the
                ' window stays where it is; every other message falls through to MyBase.WndProc.
                m.Result = IntPtr.Zero
                Return
            End If
        End If

        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' This is a value type, so assigning to lstTraceCaption(i).Caption would only change a copy
    ''' and is rejected by the compiler; callers must replace the whole element, e.g.
    ''' lstTraceCaption(0) = New strctListTraceCaption("Menu", True).
    ''' </summary>
    Public Structure strctListTraceCaption
        Sub New(ByVal sCaption As String, ByVal blnCurrent As Boolean)
            Me.strCaption = sCaption
            Me.boolCurrent = blnCurrent
        End Sub
        Private strCaption As String
        Private boolCurrent As Boolean

        Public Property Caption() As String
            Set(ByVal value As String)
                Me.strCaption = value
            End Set
            Get
                Return Me.strCaption
            End Get
        End Property

        Public Property blnCurrent() As Boolean
            Set(ByVal value As Boolean)
                Me.boolCurrent = value
            End Set
            Get
                Return Me.boolCurrent
            End Get
        End Property
    End Structure
End Class
