Imports log4net
Imports Oracle.DataAccess.Client
Public Class TblTShinsReset
End Class
