''' <summary>
''' Compares the plan's NEOCP objects with the current NEOCP list.
''' </summary>
Public Class NEOCPCheck
    Inherits System.Windows.Forms.Form

    Public neocpchk As Boolean

End Class
