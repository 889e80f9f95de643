' Runs a Windows form whose button asks in turn for a source XML file, an XSLT stylesheet and an
' output path, then applies the stylesheet to the XML and writes the result to the output file.
' Each dialog must return OK before the next prompt appears, so cancelling any one of them ends
' the click without transforming.
Imports System.Xml
Imports System.Xml.Xsl

Public Class Form1

    ''' <summary>
    ''' Application.Run blocks here until the form closes.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New Form1())
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles label1.Click

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MessageBox.Show("Please choose the XML file you want to transform.")
        ' Cancelling here skips both later prompts.
        If specifyXMLFile.ShowDialog() = DialogResult.OK Then
            Dim inFile As String = specifyXMLFile.FileName
            MessageBox.Show("Now, please choose the XSLT file that contains the transformation syntax.")
            If specifyXSLTFile.ShowDialog() = DialogResult.OK Then
                Dim xsltFile As String = specifyXSLTFile.FileName
                MessageBox.Show("Finally, please choose the file where you'd like to send the output of the transformation.")
                If specifyOutputFile.ShowDialog() = DialogResult.OK Then
                    Dim outFile As String = specifyOutputFile.FileName

                    'Let's first create and load the XSLT file
                    Dim xsltDoc As New XslTransform()
                    ' Load and Transform share one Try, so a failure in either shows the same
                    ' message box, without the exception's details.
                    Try
                        xsltDoc.Load(xsltFile)

                        'Use the Transform method to save the file.
                        xsltDoc.Transform(inFile, outFile)
                        ' Reached only if Transform returned without throwing.
                        MessageBox.Show("The transformation has been applied.")
                    Catch exp As Exception
                        MessageBox.Show("There was an error in applying the transformation!!!", _
                                        "Transformation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            End If
        End If
    End Sub
End Class
