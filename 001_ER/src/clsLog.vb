Imports log4net
Imports System.Reflection
''' <summary>
''' ログクラス
''' </summary>
Public Class clsLog

#Region "宣言"

    ''' <summary>
    ''' ロガー
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared ReadOnly logger As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

#End Region

End Class
