Partial Public Class Revise
    Inherits System.Windows.Forms.Form

    Friend WithEvents Lbl_siderialtime As Label
    Friend WithEvents Siderialtime As TextBox
    Friend WithEvents Lbl_observationslotstart As Label
    Friend WithEvents Lbl_observationslotend As Label
    Friend WithEvents observationslotstart As TextBox
    Friend WithEvents observationslotend As TextBox
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents But_ori As Button
    Friend WithEvents But_Object_Information As Button
    Friend WithEvents Lbl_KeyInfos As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents But_explanations As Button
    Friend WithEvents Lbl_explantions As Label
    Friend WithEvents But_NEOCPCheck As Button
    Friend WithEvents But_Print As Button
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents PrintDialog2 As PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument3 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Label2 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents L3 As Label
    Friend WithEvents But_Ephem As Button
    Friend WithEvents But_WA As Button
    Friend WithEvents altstart As Label
    Friend WithEvents Executestart As TextBox
    Friend WithEvents But_Execute As Button
    Friend WithEvents Lbl_warten As Label
    Friend WithEvents SiderialtimeLT As TextBox
    Friend WithEvents Lbl_mid As Label
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents But_light As Button
    Friend WithEvents But_fixerobserve As Button
    Friend WithEvents But_NEOfixer As Button
    Friend WithEvents ToolTip1 As ToolTip
End Class
