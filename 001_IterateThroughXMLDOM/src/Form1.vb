' Lets the user pick an XML file, loads it into an XmlDocument and mirrors its structure in the
' tvDOM tree view. The click handler makes the root tree node from the document element, then
' hands that element's children to a recursive routine that adds one tree node per XML node, with
' attributes as "@name = value" children.
Imports System.Xml

Partial Public Class Form1

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region "Routines"
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        If openXMLFile.ShowDialog = DialogResult.OK Then
            Dim objDOM As New XmlDocument
            Dim tn As TreeNode
            ' With no resolver, loading does not fetch external resources such as DTDs.
            objDOM.XmlResolver = Nothing
            Try
                objDOM.Load(openXMLFile.FileName)
            Catch exp As Exception
                MessageBox.Show("There was an error in loading the XML file " & openXMLFile.FileName & "!!!", _
                                "Loading Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' On any load failure the current tree is left as it was.
                Exit Sub
            End Try
            tvDOM.Nodes.Clear()
            tn = New TreeNode(objDOM.DocumentElement.Name)
            tvDOM.Nodes.Add(tn)
            DisplayDOMinTree(objDOM.DocumentElement.ChildNodes, tn)
        End If
    End Sub
    Private Sub DisplayDOMinTree(ByVal nodes As XmlNodeList, ByVal tn As TreeNode)
        Dim node As XmlNode
        Dim tn2 As TreeNode
        Dim tn3 As TreeNode
        For Each node In nodes
            tn2 = New TreeNode
            ' Text nodes show their content, because their Name is always "#text".
            If node.NodeType = XmlNodeType.Text Then
                tn2.Text = node.Value
            Else
                tn2.Text = node.Name
            End If
            Dim attributes As XmlAttributeCollection = node.Attributes
            ' Attributes is Nothing for non-element nodes such as text or comments.
            If Not attributes Is Nothing Then
                Dim i As Integer
                For i = 0 To attributes.Count - 1
                    tn3 = New TreeNode("@" & attributes(i).Name & " = " & attributes(i).Value)
                    tn2.Nodes.Add(tn3)
                Next i
            End If
            tn.Nodes.Add(tn2)
            ' Recursion stops at nodes whose ChildNodes list is empty.
            DisplayDOMinTree(node.ChildNodes, tn2)
        Next node
    End Sub
#End Region

End Class
