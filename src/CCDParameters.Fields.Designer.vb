Partial Class CCDParameters
    Inherits System.Windows.Forms.Form

    Friend WithEvents Lbl_WidthInfo As Label
    Friend WithEvents Lbl_HeightInfo As Label
    Friend WithEvents Heightx As TextBox
    Friend WithEvents Lbl_Height As Label
    Friend WithEvents Maxpath As TextBox
    Friend WithEvents Lbl_Fraction As Label
    Friend WithEvents Lbl_FractionInfo As Label
    Friend WithEvents Lbl_DownloadtimeInfo As Label
    Friend WithEvents Lbl_camera As Label
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents But_resetnames As Button
    Friend WithEvents Lbl_cam As Label
    Friend WithEvents Lbl_c1 As Label
    Friend WithEvents Lbl_double As Label
    Friend WithEvents Lbl_Binx As Label
    Friend WithEvents Binning As TextBox
    Friend WithEvents Lbl_Binning As Label
    Friend WithEvents Lbl_search As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Autofocustime As TextBox
    Friend WithEvents Lbl_Autofocus As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Lbl_SQM As Label
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents Lbl_i1 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Lbl_infotext As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Lbl_hint1 As Label
    Friend WithEvents Lbl_hint3 As Label
    Friend WithEvents Lbl_hint2 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
End Class
