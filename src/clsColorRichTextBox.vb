Namespace ColorRichTextBox

	''' <summary>
	''' Colours the Visual Basic .NET code in a RichTextBox after a clsColorRichTextBoxSchema: the whole
	''' text on request, and the line being edited on each change while ColorCode is on.
	''' </summary>
	Public Class clsColorRichTextBox

		Private Const KEYWORDS As String = "AddHandler AddressOf Alias And AndAlso As Boolean ByRef Byte ByVal Call Case Catch " & _
			"CBool CByte CChar CDate CDbl CDec Char CInt Class CLng CObj Const Continue CSByte CShort CSng CStr CType " & _
			"CUInt CULng CUShort Date Decimal Declare Default Delegate Dim DirectCast Do Double Each Else ElseIf End " & _
			"EndIf Enum Erase Error Event Exit False Finally For Friend Function Get GetType GetXMLNamespace Global " & _
			"GoSub GoTo Handles If Implements Imports In Inherits Integer Interface Is IsNot Let Lib Like Long Loop Me " & _
			"Mod Module MustInherit MustOverride MyBase MyClass Namespace Narrowing New Next Not Nothing NotInheritable " & _
			"NotOverridable Object Of On Operator Option Optional Or OrElse Overloads Overridable Overrides ParamArray " & _
			"Partial Private Property Protected Public RaiseEvent ReadOnly ReDim RemoveHandler Resume Return SByte " & _
			"Select Set Shadows Shared Short Single Static Step Stop String Structure Sub SyncLock Then Throw To True " & _
			"Try TryCast TypeOf UInteger ULong UShort Using Variant Wend When While Widening With WithEvents WriteOnly Xor"

		' A string runs to the next quote or the line's end (a "" inside one ends it and starts the next,
		' which colours the same); a comment starts at ' or REM outside a string.
		Private Shared ReadOnly m_Regex As New Regex("(?<s>""[^""\n]*""?)|(?<c>'.*|\bREM\b.*)|\b(?:" & _
			KEYWORDS.Replace(" ", "|") & ")\b", RegexOptions.IgnoreCase)

		Private WithEvents m_rtb As RichTextBox
		Private m_Schema As New clsColorRichTextBoxSchema
		Private m_ColorCode As Boolean
		Private m_Coloring As Boolean

		Public Sub New(ByVal rtb As RichTextBox)
			m_rtb = rtb
		End Sub

		''' <summary>
		''' While True, each text change recolours the line being edited; set to False, the whole
		''' text goes back to the plain text colour.
		''' </summary>
		Public Property ColorCode() As Boolean
			Get
				Return m_ColorCode
			End Get
			Set(ByVal value As Boolean)
				m_ColorCode = value
				If Not value Then RecolorEntireText()
			End Set
		End Property

		Public Property ColorSchema() As clsColorRichTextBoxSchema
			Get
				Return m_Schema
			End Get
			Set(ByVal value As clsColorRichTextBoxSchema)
				m_Schema = value
				If m_ColorCode Then RecolorEntireText()
			End Set
		End Property

		Public Sub RecolorEntireText()
			ColorRange(m_rtb.Text, 0, m_rtb.TextLength)
		End Sub

		Private Sub m_rtb_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles m_rtb.TextChanged
			If Not m_ColorCode OrElse m_Coloring Then Exit Sub
			Dim sText As String = m_rtb.Text
			Dim iPos As Integer = m_rtb.SelectionStart
			Dim iStart As Integer = If(iPos = 0, 0, sText.LastIndexOf(ControlChars.Lf, iPos - 1) + 1)
			Dim iEnd As Integer = sText.IndexOf(ControlChars.Lf, iPos)
			If iEnd < 0 Then iEnd = sText.Length
			ColorRange(sText, iStart, iEnd - iStart)
		End Sub

		''' <summary>
		''' Gives the range the plain text colour and, while ColorCode is on, its keywords, comments and
		''' strings their own; the caret and selection are put back afterwards.
		''' </summary>
		Private Sub ColorRange(ByVal sText As String, ByVal iStart As Integer, ByVal iLength As Integer)
			Dim iSelStart As Integer = m_rtb.SelectionStart
			Dim iSelLength As Integer = m_rtb.SelectionLength
			m_Coloring = True
			m_rtb.Select(iStart, iLength)
			m_rtb.SelectionColor = m_Schema.TextColor
			If m_ColorCode Then
				For Each oMatch As Match In m_Regex.Matches(sText.Substring(iStart, iLength))
					m_rtb.Select(iStart + oMatch.Index, oMatch.Length)
					If oMatch.Groups("s").Success Then
						m_rtb.SelectionColor = m_Schema.StringColor
					ElseIf oMatch.Groups("c").Success Then
						m_rtb.SelectionColor = m_Schema.CommentColor
					Else
						m_rtb.SelectionColor = m_Schema.KeywordColor
					End If
				Next
			End If
			m_rtb.Select(iSelStart, iSelLength)
			m_Coloring = False
		End Sub

	End Class

End Namespace
