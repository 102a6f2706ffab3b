' Tracks where the mouse is over the list view, storing the hovered row and column in text boxes
' and the xrow/xcolumn fields, and showing PictureBox1 only over column 2. Clicking the picture
' hides it again. Loading sets objinf to True and closing sets it to False, then load runs a fixed
' setup sequence.
Imports System.Drawing.Printing
Imports System.Math
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.FileIO.FileSystem

Partial Public Class Object_Information
    Inherits System.Windows.Forms.Form

    Private Sub Listview_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView.MouseMove
        Dim lvhti As Windows.Forms.ListViewHitTestInfo
        Dim lvsi As ListViewItem

        lvhti = ListView.HitTest(e.Location)

        ' Over empty space the previous row, column and picture state are kept.
        If lvhti.Item Is Nothing Then
            Exit Sub
        End If

        lvsi = lvhti.Item
        txtRow.Text = lvsi.Index.ToString
        xrow = CInt(Val(txtRow.Text))
        ' Column index 0 is the item's own text, so sub-item columns start at 1.
        txtColumn.Text = lvsi.SubItems.IndexOf(lvhti.SubItem).ToString
        xcolumn = CInt(Val(txtColumn.Text))
        If xcolumn = 2 Then
            PictureBox1.Visible = True
            PictureBox1.Focus()
            PictureBox1.Show()
        Else
            PictureBox1.Visible = False
            ListView.Focus()
        End If
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        PictureBox1.Visible = False
        ListView.Focus()
    End Sub

    Private Sub ObjectInformation_FormClosing(ByVal sender As Object, ByVal ex As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        objinf = False
    End Sub

    Private Sub ObjectInformation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolTip1.AutomaticDelay = 50000
        firstcall = 0
        objinf = True
        Codes2()
        codes()
        neocpchk = False
        ' Copies the NEOCPCheck flag, which otherwise stays False from the line above.
        If NEOCPCheck.neocpchk = True Then neocpchk = True

        Laden()

        ' A nonzero fehler after Laden skips all remaining setup.
        If fehler <> 0 Then Exit Sub

        workingarea()
        Templateladen()

        Liste_fuellen()

        objinfo()
    End Sub

End Class
