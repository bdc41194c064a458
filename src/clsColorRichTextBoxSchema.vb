Namespace ColorRichTextBox

	''' <summary>
	''' The colours that clsColorRichTextBox gives keywords, comments, strings and plain text.
	''' </summary>
	Public Class clsColorRichTextBoxSchema

		''' <summary>
		''' The DisplayName attributes set the captions a PropertyGrid shows, and the initial values
		''' are the colours of any schema made with the parameterless constructor.
		''' </summary>
		<ComponentModel.DisplayName("Palavras-chave")> Public Property KeywordColor As Color = Color.Blue
		<ComponentModel.DisplayName("Comentários")> Public Property CommentColor As Color = Color.Green
		<ComponentModel.DisplayName("Textos")> Public Property StringColor As Color = Color.DarkRed
		<ComponentModel.DisplayName("Texto comum")> Public Property TextColor As Color = Color.Black

		Public Sub New()
		End Sub

		''' <summary>
		''' Copies the four Color values one by one, so later edits to the new schema never reach
		''' the given one.
		''' </summary>
		Public Sub New(ByVal schema As clsColorRichTextBoxSchema)
			KeywordColor = schema.KeywordColor
			CommentColor = schema.CommentColor
			StringColor = schema.StringColor
			TextColor = schema.TextColor
		End Sub

	End Class

End Namespace
