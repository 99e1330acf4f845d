''' <summary>
''' Windows helpers of the API. FrmCBarres only imports this type (Imports ObjNet_API_SyPret.WIN_SyPret)
''' and calls none of its members, so it has none.
''' </summary>
Public Class WIN_SyPret
End Class
