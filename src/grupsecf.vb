' Shows the stock groups from STOKGRUP as a tree and writes the clicked group's ID and name into
' the kime form, so kime must be set before any click. Cancel clears those fields, and adding a
' group reloads the tree.
Imports System.Data
Imports System.Data.OleDb
Public Class grupsecf
    Public kime As stokFRM
    Private Sub grupsecf_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub gurupsec_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dilsec As New Language
        dilsec.dilSecimi(Me)

        Me.Top = 84
        grupYukle()
    End Sub
    Private Sub grupYukle()
        tw.Nodes.Clear()
        Dim Snode As TreeNode = tw.Nodes.Add(genleDegiskenler.dil_Sec.MsgBox_Mesaj(Me, "stokgruplari"))
        RecursiveTreeAdd(Snode, Nothing)
        tw.ExpandAll()
    End Sub
    ''' <summary>
    ''' Each call re-reads the whole table and adds the rows whose USTID equals Catid; the root call
    ''' passes Nothing, so top groups are those with USTID 0. A child's Tag holds its parent's ID,
    ''' and returning ParentNode.Tag restores Catid: row 5 under 0 recurses with Catid 5, then Catid
    ''' returns to 0 for the later siblings.
    ''' </summary>
    Function RecursiveTreeAdd(ByRef ParentNode As TreeNode, ByRef Catid As Integer) As Integer
        Dim sqlcon As New DAL
        Dim dt As New DataTable
        dt = sqlcon.data_table("SELECT ID,USTID,ADI FROM STOKGRUP ORDER BY ID", "Tablo")
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i)(1) = Catid Then
                Dim sSQL As String
                sSQL = dt.Rows(i)(2)
                Dim tv As TreeNode = ParentNode.Nodes.Add(sSQL)
                tv.Tag = Catid
                tv.ToolTipText = dt.Rows(i)(0)
                Catid = dt.Rows(i)(0)
                Dim donusdeger As Integer = RecursiveTreeAdd(tv, Catid)
                Catid = donusdeger
            End If
            If i = dt.Rows.Count - 1 Then Return ParentNode.Tag
        Next
    End Function


    Private Sub tw_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tw.NodeMouseClick
        ' The root node has no ToolTipText, so choosing it writes an empty ID.
        kime.grpid.Text = e.Node.ToolTipText
        kime.grp.Text = e.Node.Text
    End Sub

    Private Sub sec_Click(sender As Object, e As EventArgs) Handles sec.Click
        Me.Close()
    End Sub

    Private Sub vazgec_Click(sender As Object, e As EventArgs) Handles vazgec.Click
        kime.grpid.Text = ""
        kime.grp.Text = ""
        Me.Close()
    End Sub

    Private Sub yenigurup_Click(sender As Object, e As EventArgs) Handles yenigurup.Click
        Using secf As New stokgrupfrm
            secf.ShowDialog()
        End Using
        ' Reload so that groups added in the dialog appear.
        grupYukle()
    End Sub

    Private Sub tw_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tw.NodeMouseDoubleClick
        Me.Close()
    End Sub
End Class
