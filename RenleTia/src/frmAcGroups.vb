' Builds a tree of account groups from the MySQL accountgroups table when the form loads. The load
' handler fetches every group and passes each row to PopulateTreeView. That method adds top-level
' groups as root nodes keyed by their group id, and places every other group under the node whose
' key matches its parent id. GetData runs each query on its own short-lived connection. The StrSql
' field is reused by every query builder.
Imports MySql.Data.MySqlClient
Public Class frmAcGroups
    ''' <summary>
    ''' Each method overwrites this field before calling GetData, so it never carries a query from
    ''' one call into the next.
    ''' </summary>
    Dim StrSql As String
    Private Sub frmAcGroups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        StrSql = "SELECT    parentgroupid,Groupid,  GroupName FROM "
        StrSql += "  accountgroups  "
        StrSql += "  ORDER BY parentgroupid"

        ' Sorting by parentgroupid puts the rows with parent 0 first, so root nodes exist before
        ' any child looks them up by key.
        Dim dt As DataTable = GetData(StrSql)
        For i As Integer = 0 To dt.Rows.Count - 1
            PopulateTreeView(CInt(dt.Rows(i)("parentgroupid")), CInt(dt.Rows(i)("Groupid")), dt.Rows(i)("GroupName"), Nothing)

        Next

    End Sub
    'Populates treeview with database data
    Private Sub PopulateTreeView(ByVal parentId As Integer, ByVal Groupid As Integer, ByRef pParentNode As String, ByVal treeNode As TreeNode)
        ' If the parent key is not in the tree yet, indexing the empty Find result raises an error
        ' that this statement passes over, so that row adds no node.
        On Error Resume Next
        Dim childNode As New TreeNode
        childNode.Text = pParentNode.ToString
        childNode.Tag = parentId
        Dim Node As TreeNode = childNode


        ' For example, parent 0 with group 5 adds a root keyed "5"; a later row with parent 5 and
        ' group 9 adds a child keyed "9" under it.
        If parentId = 0 Then
            Dim parentnode2 As TreeNode
            parentnode2 = TreeView1.Nodes.Add(CStr(Groupid), pParentNode)
        Else
            StrSql = "SELECT      groupid,  GroupName FROM "
            StrSql = StrSql & "  accountgroups Where groupid=@id"
            StrSql += "  ORDER BY parentgroupid"

            Dim dt As DataTable = GetData(StrSql, Groupid)
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Find with True searches every level, so a group can hang under a parent at any
                ' depth.
                TreeView1.Nodes.Find(CStr(parentId), True)(0).Nodes.Add(CStr(Groupid), dt.Rows(i)("GroupName"))
            Next
        End If


    End Sub
    Private Sub PopulateSubTreeView(ByVal parentId As Integer, ByRef pParentNode As String, ByVal treeNode As TreeNode)
        On Error GoTo xxx
        Dim childNode As New TreeNode
        childNode.Text = pParentNode.ToString
        childNode.Tag = parentId
        Dim Node As TreeNode = childNode

        Dim prevnode As TreeNode
        ' With parent 0, the children of the root are added as top-level nodes without a key.
        If parentId = 0 Then
            StrSql = "SELECT      groupid,  GroupName FROM "
            StrSql = StrSql & "  accountgroups Where parentgroupid=@id"
            StrSql += "  ORDER BY parentgroupid"

            Dim dt As DataTable = GetData(StrSql, parentId)
            For i As Integer = 0 To dt.Rows.Count - 1
                prevnode = (TreeView1.Nodes.Add(dt.Rows(i)("GroupName")))
            Next
        Else
            StrSql = "SELECT    parentgroupid,  groupid,  GroupName FROM "
            StrSql = StrSql & "  accountgroups Where parentgroupid=@id"
            StrSql += "  ORDER BY parentgroupid"

            Dim dt As DataTable = GetData(StrSql, parentId)
            For i As Integer = 0 To dt.Rows.Count - 1
                TreeView1.Nodes(dt.Rows(i)("parentgroupid")).Nodes.Add(1, "Account Groups")
            Next

            treeNode.Nodes.Add(Node)
        End If
xxx:
    End Sub

    Private Function GetData(ByVal query As String, Optional ByVal id As Object = Nothing) As DataTable
        Dim dt As New DataTable()
        Dim constr As String = objFun.conString
        Using con As New MySqlConnection(constr)
            Using sdr As New MySqlCommand(query)
                Using sda As New MySqlDataAdapter()
                    sdr.CommandType = CommandType.Text
                    sdr.Connection = con
                    ' Without an id no parameter is bound, so only queries without @id may omit
                    ' it.
                    If id IsNot Nothing Then
                        sdr.Parameters.AddWithValue("@id", id)
                    End If
                    sda.SelectCommand = sdr
                    ' Fill opens the closed connection itself and closes it again after reading.
                    sda.Fill(dt)

                End Using
            End Using
            Return dt
        End Using
    End Function
End Class
