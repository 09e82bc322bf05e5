' Holds one record of measurement offset data as plain properties over private fields, with no
' validation or cross-field logic. Long fields start at -99999999, Offset at -100000000,
' Input_Kind at 0, strings at String.Empty and dates at Date.MinValue, and each getter returns
' that value until assigned. CloneCopy returns an independent field-by-field MemberwiseClone
' through the private ICloneable.Clone.
Option Strict On
Option Explicit On
#Region "計測オフセットテーブル"
''' <summary>
''' No constructor is declared, so New yields only the initializer values, and properties can be set
''' in any order.
''' </summary>
Public Class TblTKeisokuOffset
    Implements System.ICloneable
#Region "ログクラス"
    '共通クラスログ
    Private ReadOnly log4 As log4net.ILog =
            log4net.LogManager.GetLogger _
            (Reflection.MethodBase.GetCurrentMethod().DeclaringType)
#End Region
    '事業所コード
    Private m_strJimusho_code As String = String.Empty
    '車検ID
    Private m_lngShaken_id As Long = -99999999
    '通算回数
    Private m_lngTsusan_count As Long = -99999999
    '計測機器からのリストID
    Private m_lngList_id As Long = -99999999
    '大人の人数 ※入力になったので復活
    Private m_lngAdult As Long = -99999999
    '子供の人数 ※入力になったので復活
    Private m_lngChild As Long = -99999999
    'オフセット値
    Private m_dblOffset As Double = -100000000
    '測定値チェック：正常（フラグ）
    Private m_lngIs_normal As Long = -99999999
    '入力種別
    Private m_lngInput_Kind As Long = 0
    '作成日時
    Private m_datCreate_date As Date = Nothing
    '最終更新日時
    Private m_datLastupdate As Date = Nothing

    ''' <summary>
    ''' 事業所コード
    ''' </summary>
    Public Property Jimusho_code() As String
        Get
            Return m_strJimusho_code
        End Get
        Set(ByVal Value As String)
            m_strJimusho_code = Value
        End Set
    End Property

    ''' <summary>
    ''' 車検ID
    ''' </summary>
    Public Property Shaken_id() As Long
        Get
            Return m_lngShaken_id
        End Get
        Set(ByVal Value As Long)
            m_lngShaken_id = Value
        End Set
    End Property

    ''' <summary>
    ''' 通算回数
    ''' </summary>
    Public Property Tsusan_count() As Long
        Get
            Return m_lngTsusan_count
        End Get
        Set(ByVal Value As Long)
            m_lngTsusan_count = Value
        End Set
    End Property

    ''' <summary>
    ''' 計測機器からのリストID
    ''' </summary>
    Public Property List_id() As Long
        Get
            ' Reads -99999999 until assigned, and it is not checked against any other record.
            Return m_lngList_id
        End Get
        Set(ByVal Value As Long)
            m_lngList_id = Value
        End Set
    End Property

    ''' <summary>
    ''' 大人の人数
    ''' </summary>
    Public Property Adult() As Long
        Get
            ' Adult and Child are independent, and nothing sums them or rejects negative counts.
            Return m_lngAdult
        End Get
        Set(ByVal Value As Long)
            m_lngAdult = Value
        End Set
    End Property

    ''' <summary>
    ''' 子供の人数
    ''' </summary>
    Public Property Child() As Long
        Get
            Return m_lngChild
        End Get
        Set(ByVal Value As Long)
            m_lngChild = Value
        End Set
    End Property

    ''' <summary>
    ''' オフセット値
    ''' </summary>
    Public Property Offset() As Double
        Get
            ' Starts at -100000000, not the -99999999 used by the Long fields. Any Double,
            ' including NaN, is accepted by the setter.
            Return m_dblOffset
        End Get
        Set(ByVal Value As Double)
            m_dblOffset = Value
        End Set
    End Property

    ''' <summary>
    ''' 測定値チェック：正常（フラグ）
    ''' </summary>
    Public Property Is_normal() As Long
        Get
            ' Typed Long, so any number can be stored; before assignment it reads -99999999.
            Return m_lngIs_normal
        End Get
        Set(ByVal Value As Long)
            m_lngIs_normal = Value
        End Set
    End Property

    ''' <summary>
    ''' 入力種別
    ''' </summary>
    Public Property Input_Kind() As Long
        Get
            ' Starts at 0, unlike the other Long fields, so a kind that was never set reads the
            ' same as an assigned 0.
            Return m_lngInput_Kind
        End Get
        Set(ByVal value As Long)
            m_lngInput_Kind = value
        End Set
    End Property
    ''' <summary>
    ''' 作成日時
    ''' </summary>
    Public Property Create_date() As Date
        Get
            Return m_datCreate_date
        End Get
        Set(ByVal Value As Date)
            ' Nothing sets it automatically, and Lastupdate is not touched when it changes.
            m_datCreate_date = Value
        End Set
    End Property


    ''' <summary>
    ''' 最終更新日時
    ''' </summary>
    Public Property Lastupdate() As Date
        Get
            Return m_datLastupdate
        End Get
        Set(ByVal Value As Date)
            m_datLastupdate = Value
        End Set
    End Property


    ''' <summary>
    ''' あたいのシャローコピー
    ''' </summary>
    Private Function Clone() As Object Implements System.ICloneable.Clone
        Me.log4.Info("開始")
        Me.log4.Info("終了")
        ' Copies Long, Double and Date values outright, while strings and the logger are shared
        ' references; because strings are immutable, edits to the copy never reach the original.
        Return Me.MemberwiseClone()
    End Function
    ''' <summary>
    ''' 型のCloneメソッド
    ''' </summary>
    Public Function CloneCopy() As TblTKeisokuOffset
        Me.log4.Info("開始")
        Me.log4.Info("終了")
        ' Typed route to the private interface method, and one call writes four Info entries.
        Return DirectCast(Me.Clone(), TblTKeisokuOffset)
    End Function

End Class
#End Region
