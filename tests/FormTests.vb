''' <summary>
''' These tests drive three demo forms through Click, which answers each file dialog with the next
''' queued path and closes each message box. Each test then checks what was shown, in order, along
''' with the resulting tree or output file. Every input comes from NewFile in its own temp folder.
''' Cancel and unparsable input must leave earlier results in place or write nothing.
''' </summary>
Public Class IterateThroughXMLDOMTests
    <Fact>
    Sub LoadShowsTheDocumentAsATree_AndCancelOrAFileThatFailsLeavesItShown()
        Using form As New IterateThroughXML_DOM.Form1()
            form.Show()
            Dim tree = CType(form.Controls("tvDOM"), TreeView)
            ' The single path answers the one Open dialog, and the tree then mirrors the XML with
            ' attributes shown as "@name = value" nodes ahead of child elements.
            Click(form, "Button1", NewFile("lib.xml", "<library city=""Oslo""><book id=""b1"" lang=""en""><title>Dune</title></book></library>"))

            Assert.Equal("library", tree.Nodes.Cast(Of TreeNode)().Single().Text)
            Dim book = tree.Nodes(0).Nodes.Cast(Of TreeNode)().Single()
            Assert.Equal("book", book.Text)
            Assert.Equal({"@id = b1", "@lang = en", "title"}, book.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
            Assert.Equal("Dune", book.Nodes(2).Nodes.Cast(Of TreeNode)().Single().Text)

            ' No path is queued, so the Open dialog is cancelled and the loaded tree must stay as
            ' it was.
            Click(form, "Button1")
            Dim bad = NewFile("bad.xml", "<a><b></a>")
            ' The file's unclosed b element makes loading fail, and the error message quotes the
            ' full path.
            Assert.Equal({"Open", "Loading Error: There was an error in loading the XML file " & bad & "!!!"}, Click(form, "Button1", bad))
            Assert.Equal("book", tree.Nodes.Cast(Of TreeNode)().Single().Nodes(0).Text)
        End Using
    End Sub
End Class

Public Class XmlExceptionWithXmlTextReaderDemoTests
    <Fact>
    Sub OpenSaysWhetherTheFileParses()
        Using form As New XmlExceptionWithXmlTextReaderDemo.Form1()
            form.Show()
            Dim good = NewFile("good.xml", "<a><b/></a>")
            Dim bad = NewFile("bad.xml", "<a><b></a>")
            ' The success message box has an empty caption, so its entry starts with ": ".
            Assert.Equal({"Open", ": The XML file " & good & " was parsed without error."}, Click(form, "btn", good))
            Assert.Equal({"Open", "Parsing Error: There was an error in parsing the XML file " & bad & "!!!"}, Click(form, "btn", bad))
        End Using
    End Sub
End Class

Public Class XslTransformDemoTests
    Const Stylesheet As String = "<xsl:stylesheet version=""1.0"" xmlns:xsl=""http://www.w3.org/1999/XSL/Transform""><xsl:output method=""text""/>" &
        "<xsl:template match=""/"">Title: <xsl:value-of select=""//title""/></xsl:template></xsl:stylesheet>"

    <Fact>
    Sub BeginWritesTheTransformedFile_OrShowsAnErrorForABadFile()
        Using form As New XslTransformDemo_VB.Form1()
            form.Show()
            Dim output = NewFile("out.txt")
            ' The three paths answer the input, stylesheet and output dialogs in that order.
            Dim seen = Click(form, "Button1", NewFile("in.xml", "<book><title>Dune</title></book>"), NewFile("t.xsl", Stylesheet), output)
            Assert.Equal(": The transformation has been applied.", seen.Last())
            ' The count fixes the whole sequence of dialogs and message boxes, not just the final
            ' message.
            Assert.Equal(7, seen.Count)
            Assert.Equal("Title: Dune", File.ReadAllText(output))

            seen = Click(form, "Button1", NewFile("bad.xml", "<a><b></a>"), NewFile("t.xsl", Stylesheet), NewFile("out.txt"))
            Assert.Equal("Transformation Error: There was an error in applying the transformation!!!", seen.Last())
        End Using
    End Sub

    <Fact>
    Sub CancelAtTheXsltDialogWritesNothing()
        Using form As New XslTransformDemo_VB.Form1()
            form.Show()
            Dim output = NewFile("out.txt")
            ' Nothing cancels the stylesheet dialog, and NewFile without content never creates the
            ' output, so its absence shows nothing was written.
            Dim seen = Click(form, "Button1", NewFile("in.xml", "<book/>"), Nothing, output)
            Assert.Equal(4, seen.Count)
            Assert.False(File.Exists(output))
        End Using
    End Sub
End Class
