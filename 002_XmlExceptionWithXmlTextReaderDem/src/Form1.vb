' Checks whether a user-chosen file is well-formed XML by reading every node, then reports success
' or a parse error in a message box.
Imports System.Xml

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New

		'This call is required by the Windows Form Designer.
		InitializeComponent

	End Sub

	<STAThread()> _
	Public Shared Sub Main()
		Application.Run(New Form1())
	End Sub

	Private Sub btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn.Click
		If openXMLFile.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
			' Have a filename, now process the file.
			Dim textReader As XmlTextReader = New XmlTextReader(Me.openXMLFile.FileName)
			' Without a resolver, external DTDs and entities that the file references are not
			' fetched.
			textReader.XmlResolver = Nothing
			Try
				' Reading to the end is what raises an XmlException on malformed markup.
				While (textReader.Read())
				End While
				MessageBox.Show("The XML file " & Me.openXMLFile.FileName & " was parsed without error.")
			Catch exp As XmlException
				MessageBox.Show("There was an error in parsing the XML file " & Me.openXMLFile.FileName & "!!!", _
												"Parsing Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Finally
				' Runs on both paths, so the file is released after success or failure.
				textReader.Close()
			End Try
		End If
	End Sub

End Class
