' Screens of the larger program that only the menus open and whose content the first commit does not
' hold: each is a plain window titled as its menu item.

Public Class FileStructure : Inherits Form
    Public Sub New()
        Text = "Folder and file structure"
    End Sub
End Class

Public Class GeoSettings : Inherits Form
    Public Sub New()
        Text = "GEO settings"
    End Sub
End Class

Public Class ObjectSelection : Inherits Form
    Public Sub New()
        Text = "Object selection"
    End Sub
End Class

Public Class NoGoArea : Inherits Form
    Public Sub New()
        Text = "No-Go-Areas"
    End Sub
End Class

Public Class MoreObjects : Inherits Form
    Public Sub New()
        Text = "More objects manually"
    End Sub
End Class

Public Class Park : Inherits Form
    Public Sub New()
        Text = "Parking stars"
    End Sub
End Class

Public Class Privacy : Inherits Form
    Public Sub New()
        Text = "Privacy"
    End Sub
End Class

Public Class Screenshot : Inherits Form
    Public Sub New()
        Text = "Screenshots"
    End Sub
End Class

Public Class MPECStat : Inherits Form
    Public Sub New()
        Text = "Update Chart"
    End Sub
End Class

Public Class Log_Changes : Inherits Form
    Public Sub New()
        Text = "Log changes"
    End Sub
End Class

Public Class ShowChanges : Inherits Form
    Public Sub New()
        Text = "Show changes"
    End Sub
End Class

Public Class NEOgraphicalplatform : Inherits Form
    Public Sub New()
        Text = "NEO graphics"
    End Sub

    Public Sub RefreshNEOgraphicalplatform()
        Refresh()
    End Sub
End Class

''' <summary>Common restrictions: its one button opens the Moon window and its moon-distance limits.</summary>
Public Class Common : Inherits Form
    Friend WithEvents But_Moon As New Button With {.Text = "Moon", .Location = New Point(12, 12)}

    Public Sub New()
        Text = "Common restrictions"
        Controls.Add(But_Moon)
    End Sub

    Private Sub But_Moon_Click(sender As Object, e As EventArgs) Handles But_Moon.Click
        Moon.Show()
    End Sub
End Class
