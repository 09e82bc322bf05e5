''' <summary>
''' Empty base form class that declares no members or behaviour.
''' </summary>
Public Class BaseForm

End Class
