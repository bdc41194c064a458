Partial Public Class frmSchema
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' The schema frmMain applies once the dialog has closed: the one it was given until OK makes the
	''' edited copy this schema.
	''' </summary>
	Public m_Schema As ColorRichTextBox.clsColorRichTextBoxSchema

	Public Sub New(ByVal schema As ColorRichTextBox.clsColorRichTextBoxSchema)
		MyBase.New()
		InitializeComponent()
		m_Schema = schema
		pgSchema.SelectedObject = New ColorRichTextBox.clsColorRichTextBoxSchema(schema)
	End Sub

	Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
		m_Schema = CType(pgSchema.SelectedObject, ColorRichTextBox.clsColorRichTextBoxSchema)
	End Sub

End Class
