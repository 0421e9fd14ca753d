' Maintains a parent/child list of places stored in the IL table (each row has ID, USTID and ADI)
' and shows it in the tw tree. RecursiveTreeAdd builds the tree from the rows whose USTID is 0
' downward. Each node keeps its row ID in ToolTipText and its parent's ID in Tag. A node click
' copies these into the id and ustid boxes, which the add, update and delete buttons then read.
' After each successful save, the boxes are cleared and the tree is rebuilt from the database.
Imports System.Windows.Forms
Imports System.Data
Imports System.Management
Public Class ililce
    Private Sub ililce_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim msg As New Language
        Dim yer As New bsn
        yer.doldur_text(Me)
        msg.dilSecimi(Me)
        id.Text = ""
        ustid.Text = ""
        ili.Text = ""
        Dim nodeRoot As TreeNode = tw.Nodes.Add(dil_Sec.MsgBox_Mesaj(Me, "ililce"))
        RecursiveTreeAdd(nodeRoot, 0)
        tw.ExpandAll()

        klavye_yerlestir(gurup)
    End Sub

    Private Sub kayit_Click(sender As Object, e As EventArgs) Handles ekle.Click
        Dim dba As New DAL
        Dim dt As New DataTable
        Dim HSB As New Hashtable
        ' The typed name is required. An empty id means the root or no node was clicked, so it
        ' becomes 0 and the new row is saved at top level.
        If (gurup.Text.Trim = "") Then Exit Sub
        If (id.Text = "") Then id.Text = 0

        If (ustid.Text = "") Then ustid.Text = 0
        HSB.Add("ID", "")
        ' The selected node's ID becomes the parent of the new row. For example, clicking the node
        ' with ID 5 and adding "X" stores a row with USTID 5.
        HSB.Add("USTID", id.Text)
        HSB.Add("ADI", gurup.Text)
        dba.row_Save("IL", HSB, DAL.Tur.Kaydet)
        If (dba.E <> "E") Then

            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "kayityapildi"
                OtomatikMesaj.SES = False
                OtomatikMesaj.ShowDialog()
            End Using

            id.Text = ""
            ustid.Text = ""
            gurup.Text = ""
            ili.Text = ""
            tw.Nodes.Clear()
            Dim nodeRoot As TreeNode = tw.Nodes.Add("0", dil_Sec.MsgBox_Mesaj(Me, "ililce"))
            RecursiveTreeAdd(nodeRoot, 0)
            tw.ExpandAll()
        Else
            ' On failure, id is reset to 0, so a retry adds under the top level unless another
            ' node is clicked first.
            id.Text = "0"
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "kayityapilamadi"
                OtomatikMesaj.ShowDialog()
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Each call re-reads the whole IL table, ordered by ID, and adds the rows whose USTID equals
    ''' Catid. Catid is passed ByRef, so after recursing it is restored from the return value. For
    ''' rows (1,0,A),(2,1,B): A is added under the root, then the call for 1 adds B. That call
    ''' returns A.Tag=0, and the loop goes on with Catid 0.
    ''' </summary>
    Public Function RecursiveTreeAdd(ByRef ParentNode As TreeNode, ByRef Catid As Integer) As Integer

        Dim dba As New DAL
        Dim dt As New DataTable
        dt = dba.data_table("SELECT ID,USTID,ADI FROM IL ORDER BY ID", "Tablo")
        For i As Integer = 0 To dt.Rows.Count - 1
            'find child of Catid
            If dt.Rows(i)(1) = Catid Then
                Dim Name As String = dt.Rows(i)(2)

                Dim NewNode As TreeNode
                NewNode = ParentNode.Nodes.Add(Name)
                ' Tag holds the parent ID, so the click handler reads it back as ustid.
                NewNode.Tag = Catid

                NewNode.ToolTipText = dt.Rows(i)(0)
                Catid = dt.Rows(i)(0)
                Dim Returnedid As Integer = RecursiveTreeAdd(NewNode, Catid)
                Catid = Returnedid

            End If
            If i = dt.Rows.Count - 1 Then
                ' The value is returned only on the last row. On an empty table the loop never
                ' runs, and the function returns the default 0.
                Return ParentNode.Tag
            End If
        Next
    End Function

    Private Sub tw_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tw.NodeMouseClick
        Dim dba As New DAL
        ' The root node has no ToolTipText, so clicking it leaves id empty, and Val turns that
        ' into 0 for the checks below.
        id.Text = e.Node.ToolTipText
        ustid.Text = e.Node.Tag
        ili.Text = e.Node.Text
        gurup.Text = ""
        Dim secilenId As Integer = CInt(Val(id.Text))
        ' Delete is disabled while any customer row uses this ID as IL or ILCE, or any place has it as USTID.
        If dba.varmi("SELECT COUNT(ID) AS ADET FROM CARI WHERE IL =" & secilenId & " OR ILCE=" & secilenId, DAL.varmi_tip.sayi_kontrol) = True OrElse dba.varmi("SELECT COUNT(ID) AS ADET FROM IL WHERE USTID=" & secilenId, DAL.varmi_tip.sayi_kontrol) = True Then
            sil.Enabled = False
            sil.Text = dil_Sec.MsgBox_Mesaj(Me, "baglantivar")
        Else
            sil.Enabled = True
            sil.Text = dil_Sec.MsgBox_Mesaj(Me, "sil")
        End If
    End Sub
    Private Sub guncelle_Click(sender As Object, e As EventArgs) Handles guncelle.Click
        ' An update needs both a selected row and a new name. The row keeps its current USTID and
        ' only ADI changes.
        If id.Text.Trim <> "" And gurup.Text.Trim <> "" Then
            Dim dba As New DAL
            Dim dt As New DataTable
            Dim HSB As New Hashtable

            HSB.Add("ID", id.Text)
            HSB.Add("USTID", ustid.Text)
            HSB.Add("ADI", gurup.Text)
            dba.row_Save("IL", HSB, DAL.Tur.Kaydet)

            If (dba.E <> "E") Then

                Using OtomatikMesaj
                    OtomatikMesaj.ekran_mesaji = "kayityapildi"
                    OtomatikMesaj.SES = False
                    OtomatikMesaj.ShowDialog()
                End Using
                id.Text = ""
                ustid.Text = ""
                gurup.Text = ""
                ili.Text = ""
                gurup.Text = ""

                tw.Nodes.Clear()
                Dim nodeRoot As TreeNode = tw.Nodes.Add("0", dil_Sec.MsgBox_Mesaj(Me, "ililce"))
                RecursiveTreeAdd(nodeRoot, 0)
                tw.ExpandAll()
            Else
                Using OtomatikMesaj
                    OtomatikMesaj.ekran_mesaji = "kayityapilamadi"
                    OtomatikMesaj.ShowDialog()
                End Using
            End If
        End If
    End Sub
    Private Sub sil_Click(sender As Object, e As EventArgs) Handles sil.Click

        ' Without a selected ID there is nothing to delete.
        If (id.Text = "") Then Exit Sub


        Dim dba As New DAL
        Dim dt As New DataTable
        Dim HSB As New Hashtable

        HSB.Add("ID", id.Text)
        dba.row_Save("IL", HSB, DAL.Tur.Sil)
        If (dba.E <> "E") Then
            Dim yer As New bsn
            yer.doldur_text(Me)
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "silindi"
                OtomatikMesaj.SES = False
                OtomatikMesaj.ShowDialog()
            End Using
            id.Text = ""
            ustid.Text = ""
            gurup.Text = ""
            ili.Text = ""
            tw.Nodes.Clear()
            Dim nodeRoot As TreeNode = tw.Nodes.Add("0", dil_Sec.MsgBox_Mesaj(Me, "ililce"))
            RecursiveTreeAdd(nodeRoot, 0)
            tw.ExpandAll()
        Else
            Using OtomatikMesaj
                OtomatikMesaj.ekran_mesaji = "silinemedi"
                OtomatikMesaj.ShowDialog()
            End Using
        End If
    End Sub

    Private Sub yeni_Click(sender As Object, e As EventArgs) Handles yeni.Click
        id.Text = ""
        ustid.Text = ""
        gurup.Text = ""
        ili.Text = ""
        ' The delete button may have been disabled by a node click, so clearing the selection
        ' re-enables it and restores its label.
        sil.Enabled = True
        sil.Text = dil_Sec.MsgBox_Mesaj(Me, "sil")
        gurup.Focus()
    End Sub
End Class
