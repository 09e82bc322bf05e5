' Holds the fixed display text, colours and settings-file path shared by the screens of both
' terminal groups (S codes for the head-office terminal, J codes for the office terminal). Each
' screen code appears as a field name in FORM_TITLE, MENU_BUTTON and MAIN_TITLE, so one code gives
' a screen's window title, button label and heading. All values are Shared ReadOnly fields on
' nested classes that cannot be instantiated. They are read as Constants.Group.Field, and each
' nested class's initialisers run once, when that class is first used.
Option Explicit On 
Option Strict On

Imports System.Drawing

''' <summary>
''' NotInheritable plus the private constructor below means Constants is only a namespace-like
''' container; nothing creates or extends it, and every member is reached through a nested class.
''' </summary>
Public NotInheritable Class Constants
    ''' <summary>
    ''' constクラスの公開コンストラクタを隠蔽
    ''' </summary>
    Private Sub New()

    End Sub

    ''' <summary>
    ''' 画面タイトル
    ''' </summary>
    Public NotInheritable Class FORM_TITLE
        ''' <summary>
        ''' Every window title is the field's own code, then " : ", then the screen name. A new
        ''' entry should keep that prefix so the title shows the same code that identifies the
        ''' field.
        ''' </summary>
        Public Shared ReadOnly S100 As String = _
            "S100 : 本部統括端末ログイン"
        Public Shared ReadOnly S200 As String = _
            "S200 : 本部統括端末メニュー"
        Public Shared ReadOnly S210 As String = _
            "S210 : パスワード変更"
        Public Shared ReadOnly S220 As String = _
            "S220 : パスワード変更確認"
        Public Shared ReadOnly S300 As String = _
            "S300 : 検査データ集計"
        Public Shared ReadOnly S400 As String = _
            "S400 : 重点車両リスト更新"
        Public Shared ReadOnly S410 As String = _
            "S410 : サイドスリップ特例車両リスト更新機能"
        Public Shared ReadOnly S420 As String = _
            "S420 : リコール車両リスト更新機能"
        Public Shared ReadOnly S430 As String = _
            "S430 : 不適合多数車両リスト更新機能"
        Public Shared ReadOnly S440 As String = _
            "S440 : 通報車両リスト更新機能"
        Public Shared ReadOnly S500 As String = _
            "S500 : 施設監視"
        Public Shared ReadOnly S510 As String = _
            "S510 : 監視状況詳細"
        Public Shared ReadOnly S600 As String = _
            "S600 : 印刷可否参照"
        Public Shared ReadOnly S610 As String = _
            "S610 : 印刷可否設定"
        Public Shared ReadOnly S700 As String = _
            "S700 : 職員情報更新"
        Public Shared ReadOnly S800 As String = _
            "S800 : 検査情報スケジュール参照"
        Public Shared ReadOnly S810 As String = _
            "S810 : 検査情報スケジュール設定"
        Public Shared ReadOnly S900 As String = _
            "S900 : 機能実行スケジュール設定"
        ''' <summary>
        ''' The office-terminal entries start here. J110 and J120 carry the same wording as S210 and
        ''' S220 but are separate fields, so either group's text can change without affecting the
        ''' other.
        ''' </summary>
        Public Shared ReadOnly J100 As String = _
            "J100 : 事務所統括端末ログイン"
        Public Shared ReadOnly J200 As String = _
            "J200 : 事務所統括端末メニュー"
        Public Shared ReadOnly J110 As String = _
            "J110 : パスワード変更"
        Public Shared ReadOnly J120 As String = _
            "J120 : パスワード変更確認"
        Public Shared ReadOnly J220 As String = _
            "J220 : 申し送り固定文言編集選択メニュー"
        Public Shared ReadOnly J221 As String = _
            "J221 : 申し送り固定文言編集"
        Public Shared ReadOnly J300 As String = _
            "J300 : 保存用データ作成"
        ''' <summary>
        ''' This private constructor, repeated in every nested class, stops these groups from being
        ''' instantiated; only the Shared fields are meant to be used.
        ''' </summary>
        Private Sub New()

        End Sub
    End Class

    ''' <summary>
    ''' メニューボタンテキスト
    ''' </summary>
    Public NotInheritable Class MENU_BUTTON
        ''' <summary>
        ''' Button labels are not unique per screen: S100 and J100 are both "ログイン", and S200 and
        ''' J200 are both "メニュー". Code must therefore identify a screen by field or code, not by
        ''' comparing label text.
        ''' </summary>
        Public Shared ReadOnly S100 As String = _
            "ログイン"
        Public Shared ReadOnly S200 As String = _
            "メニュー"
        Public Shared ReadOnly S210 As String = _
            "パスワード変更"
        ''' <summary>
        ''' vbCrLf puts a carriage-return/line-feed pair into the label so it shows on two lines.
        ''' Any code that compares or measures this text has to include the break.
        ''' </summary>
        Public Shared ReadOnly S220 As String = _
            "パスワード変更" & vbCrLf & _
            "確認"
        Public Shared ReadOnly S300 As String = _
            "検査データ集計"
        Public Shared ReadOnly S400 As String = _
            "重点車両" & vbCrLf & _
            "リスト更新"
        ''' <summary>
        ''' This label is written in half-width katakana, while MAIN_TITLE.S410 spells the same
        ''' words in full-width. The two strings are therefore not equal and cannot be swapped in
        ''' comparisons.
        ''' </summary>
        Public Shared ReadOnly S410 As String = _
            "ｻｲﾄﾞｽﾘｯﾌﾟ特例" & vbCrLf & _
            "車両リスト更新"
        Public Shared ReadOnly S420 As String = _
            "リコール車両" & vbCrLf & _
            "リスト更新"
        Public Shared ReadOnly S430 As String = _
            "不適合多数車両" & vbCrLf & _
            "リスト更新"
        Public Shared ReadOnly S440 As String = _
            "通報車両" & vbCrLf & _
            "リスト更新"
        Public Shared ReadOnly S500 As String = _
            "施設監視"
        Public Shared ReadOnly S510 As String = _
            "監視状況詳細"
        Public Shared ReadOnly S600 As String = _
            "印刷可否参照"
        Public Shared ReadOnly S610 As String = _
            "印刷可否設定"
        Public Shared ReadOnly S700 As String = _
            "職員情報更新"
        Public Shared ReadOnly S800 As String = _
            "検査情報" & vbCrLf & _
            "スケジュール参照"
        Public Shared ReadOnly S810 As String = _
            "検査情報" & vbCrLf & _
            "スケジュール設定"
        Public Shared ReadOnly S900 As String = _
            "機能実行" & vbCrLf & _
            "スケジュール設定"
        Public Shared ReadOnly J100 As String = _
            "ログイン"
        Public Shared ReadOnly J110 As String = _
            "パスワード変更"
        Public Shared ReadOnly J120 As String = _
            "パスワード変更" & vbCrLf & _
            "確認"
        ''' <summary>
        ''' J220 and J221 share the label "固定文言編集", so on screen the two buttons are told apart only
        ''' by their position or handler.
        ''' </summary>
        Public Shared ReadOnly J220 As String = _
            "固定文言編集"
        Public Shared ReadOnly J221 As String = _
            "固定文言編集"
        Public Shared ReadOnly J200 As String = _
            "メニュー"
        Public Shared ReadOnly J300 As String = _
            "保存用データ作成"
        Private Sub New()

        End Sub
    End Class

    ''' <summary>
    ''' 見出し
    ''' </summary>
    Public NotInheritable Class MAIN_TITLE
        ''' <summary>
        ''' Headings mostly repeat FORM_TITLE without the "code : " prefix, but not exactly. S410 to
        ''' S440 drop the trailing "機能", and J220 drops "メニュー", so a heading cannot be derived by
        ''' stripping the prefix off a window title.
        ''' </summary>
        Public Shared ReadOnly S100 As String = _
            "本部統括端末ログイン"
        Public Shared ReadOnly S200 As String = _
            "本部統括端末メニュー"
        Public Shared ReadOnly S210 As String = _
            "パスワード変更"
        Public Shared ReadOnly S220 As String = _
            "パスワード変更確認"
        Public Shared ReadOnly S300 As String = _
            "検査データ集計"
        Public Shared ReadOnly S400 As String = _
            "重点車両リスト更新"
        Public Shared ReadOnly S410 As String = _
            "サイドスリップ特例車両リスト更新"
        Public Shared ReadOnly S420 As String = _
            "リコール車両リスト更新"
        Public Shared ReadOnly S430 As String = _
            "不適合多数車両リスト更新"
        Public Shared ReadOnly S440 As String = _
            "通報車両リスト更新"
        Public Shared ReadOnly S500 As String = _
            "施設監視"
        ''' <summary>
        ''' Unlike every other heading, this one ends in a full-width colon. Whatever edits it must
        ''' keep that character if screens rely on the text as shown.
        ''' </summary>
        Public Shared ReadOnly S510 As String = _
            "監視状況詳細："
        Public Shared ReadOnly S600 As String = _
            "印刷可否参照"
        Public Shared ReadOnly S610 As String = _
            "印刷可否設定"
        Public Shared ReadOnly S700 As String = _
            "職員情報更新"
        Public Shared ReadOnly S800 As String = _
            "検査情報スケジュール参照"
        Public Shared ReadOnly S810 As String = _
            "検査情報スケジュール設定"
        Public Shared ReadOnly S900 As String = _
            "機能実行スケジュール設定"
        Public Shared ReadOnly J100 As String = _
            "事務所統括端末ログイン"
        Public Shared ReadOnly J110 As String = _
            "パスワード変更"
        Public Shared ReadOnly J120 As String = _
            "パスワード変更確認"
        Public Shared ReadOnly J220 As String = _
            "申し送り固定文言編集選択"
        Public Shared ReadOnly J221 As String = _
            "申し送り固定文言編集"
        Public Shared ReadOnly J200 As String = _
            "事務所統括端末メニュー"
        Public Shared ReadOnly J300 As String = _
            "保存用データ作成"
        Private Sub New()

        End Sub
    End Class

    ''' <summary>
    ''' 色
    ''' </summary>
    Public NotInheritable Class COLORS
        ''' <summary>
        ''' MENU_DISABLE_FORECOLOR and RADIO_BTN_BACKCOLOR are both DarkGray but are separate
        ''' fields. Changing one leaves the other unchanged, and they still compare equal to each
        ''' other until one is edited.
        ''' </summary>
        Public Shared ReadOnly MENU_DISABLE_FORECOLOR As System.Drawing.Color = _
             System.Drawing.Color.DarkGray
        Public Shared ReadOnly RADIO_BTN_BACKCOLOR As System.Drawing.Color = _
             System.Drawing.Color.DarkGray
        ''' <summary>
        ''' BTN_ERRSTYLE and OK_BTN_BACKCOLOR are both LightCoral, so with the current values an OK
        ''' button and an error-styled button look the same.
        ''' </summary>
        Public Shared ReadOnly BTN_ERRSTYLE As System.Drawing.Color = _
            System.Drawing.Color.LightCoral
        Public Shared ReadOnly LABEL_OFFICE_FORECOLOR As System.Drawing.Color = _
             System.Drawing.Color.LightGray
        ''' <summary>
        ''' RGB packs its arguments as red + green*256 + blue*65536, the Win32 byte order that
        ''' ColorTranslator.FromWin32 expects. For example, RGB(180, 255, 255) = 180 + 65280 +
        ''' 16711680 = 16777140, which FromWin32 turns back into R=180, G=255, B=255. The violet,
        ''' orange and pale-green sheet-cell colours below are built the same way.
        ''' </summary>
        Public Shared ReadOnly HONBU_BLUE As Color = _
             System.Drawing.ColorTranslator.FromWin32( _
             RGB(180, 255, 255))             '180,255,255  HONBU_BLUE
        Public Shared ReadOnly HONBU_GRAY As Color = _
             System.Drawing.Color.LightGray
        Public Shared ReadOnly TITLE_HEADERCOLOR As System.Drawing.Color = _
             System.Drawing.Color.LightSkyBlue
        Public Shared ReadOnly READONLY_BACKCOLOR As System.Drawing.Color = _
             System.Drawing.Color.LightCyan
        Public Shared ReadOnly SYSEND_BTN_BACKCOLOR As System.Drawing.Color = _
             System.Drawing.Color.Lime
        ''' <summary>
        ''' The named Color values here are fixed. The fields below that read
        ''' System.Drawing.SystemColors (the button highlight and the unselected busy-indicator
        ''' colours) follow the current Windows colour settings instead, so they can differ between
        ''' machines.
        ''' </summary>
        Public Shared ReadOnly DISABLE As System.Drawing.Color = _
             System.Drawing.Color.WhiteSmoke
        '平ラジオボタン　チェック時背景色
        Public Shared ReadOnly FLAT_RADIO_CHECKED_BACKCOLOR As System.Drawing.Color = _
             System.Drawing.Color.Yellow
        '平ラジオボタン　チェック時前景色
        Public Shared ReadOnly FLAT_RADIO_CHECKED_FORECOLOR As System.Drawing.Color = _
             System.Drawing.Color.Blue
        '平ラジオボタン　チェック解除時前景色
        Public Shared ReadOnly FLAT_RADIO_UNCHECKED_FORECOLOR As System.Drawing.Color = _
             System.Drawing.Color.Black

        '平行型チェックボックス　チェック時背景色
        Public Shared ReadOnly FLAT_CHECK_CHECKED_BACKCOLOR As System.Drawing.Color = _
             System.Drawing.Color.PaleGreen
        '平行型チェックボックス　チェック時前景色
        Public Shared ReadOnly FLAT_CHECK_CHECKED_FORECOLOR As System.Drawing.Color = _
             System.Drawing.Color.Blue
        '平行型チェックボックス　チェック解除時背景色
        Public Shared ReadOnly FLAT_CHECK_UNCHECKED_BACKCOLOR As System.Drawing.Color = _
             System.Drawing.SystemColors.ButtonHighlight

        'ビジーインジケータ　選択状態ベべル色
        Public Shared ReadOnly SELECTED_BEVELEFFECT As System.Drawing.Color = _
             System.Drawing.Color.Aqua

        'ビジーインジケータ　非選択状態ベべル色
        Public Shared ReadOnly UNSELECTED_BEVELEFFECT As System.Drawing.Color = _
             System.Drawing.SystemColors.Control

        'ＯＫボタン背景色
        Public Shared ReadOnly OK_BTN_BACKCOLOR As System.Drawing.Color = _
             System.Drawing.Color.LightCoral

        'ビジーインジケータ　選択状態ボタン背景色
        Public Shared ReadOnly SELECTED_BTN_BACKCOLOR As System.Drawing.Color = _
             System.Drawing.Color.Gold

        'ビジーインジケータ　非選択状態ボタン背景色
        Public Shared ReadOnly UNSELECTED_BTN_BACKCOLOR As System.Drawing.Color = _
             System.Drawing.SystemColors.Control

        'シートセル色　ピンク
        Public Shared ReadOnly SHEET_CELL_BACKCOLOR_PINK As System.Drawing.Color = _
             System.Drawing.Color.Pink
        'シートセル色　黒
        Public Shared ReadOnly SHEET_CELL_BACKCOLOR_BLACK As System.Drawing.Color = _
             System.Drawing.Color.Black
        'シートセル色　白
        Public Shared ReadOnly SHEET_CELL_BACKCOLOR_WHITE As System.Drawing.Color = _
             System.Drawing.Color.White
        'シートセル色　緑
        Public Shared ReadOnly SHEET_CELL_BACKCOLOR_GREEN As System.Drawing.Color = _
             System.Drawing.Color.Green
        'シートセル色　紫
        Public Shared ReadOnly SHEET_CELL_BACKCOLOR_VIOLET As System.Drawing.Color = _
             System.Drawing.ColorTranslator.FromWin32( _
             RGB(204, 153, 254))
        'シートセル色　橙
        Public Shared ReadOnly SHEET_CELL_BACKCOLOR_ORANGE As System.Drawing.Color = _
             System.Drawing.ColorTranslator.FromWin32( _
             RGB(254, 102, 0))
        'シートセル色　薄緑
        Public Shared ReadOnly SHEET_CELL_BACKCOLOR_PALEGREEN As System.Drawing.Color = _
             System.Drawing.ColorTranslator.FromWin32( _
             RGB(0, 254, 0))
        'シートセル色　薄水色
        Public Shared ReadOnly SHEET_CELL_BACKCOLOR_DEEPSKYBLUE As System.Drawing.Color = _
             System.Drawing.Color.DeepSkyBlue
        'シートセル色　灰色
        Public Shared ReadOnly SHEET_CELL_BACKCOLOR_GRAY As System.Drawing.Color = _
             System.Drawing.Color.Gray
        ''' <summary>
        ''' The sheet-cell colours above are mixed: some are named colours and some are built with
        ''' RGB and FromWin32. They are still compared as ordinary Color values, and a named colour
        ''' does not compare equal to an RGB-built one even when the channel values match.
        ''' </summary>
        Private Sub New()

        End Sub
    End Class

    ''' <summary>
    ''' パス
    ''' </summary>
    Public NotInheritable Class [PATH]
        ''' <summary>
        ''' XML情報のパス
        ''' </summary>
        Public Shared ReadOnly SETTINGS_XML_PATH As String =
            System.Windows.Forms.Application.StartupPath() +
            "/VenusSettings.xml"
        ''' <summary>
        ''' SETTINGS_XML_PATH is worked out once, when PATH is first used. It joins the folder of
        ''' the running executable (Application.StartupPath) with "/" and the file name, so the
        ''' settings file is looked up next to the program, not in the current working directory.
        ''' </summary>
        Private Sub New()

        End Sub
    End Class
End Class
