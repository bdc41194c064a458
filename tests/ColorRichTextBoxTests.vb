<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class ColorRichTextBoxTests

	''' <summary>
	''' Holds each case the colouring must handle: If inside the name sIf, an apostrophe and doubled
	''' quotes inside a string, a trailing ' comment, a lower-case rem line and a plain last line,
	''' all split by bare line feeds.
	''' </summary>
	Private Const CODE As String = "Dim sIf = ""it's """"If"""" ok"" ' If" & vbLf & "rem If x" & vbLf & "x = 1"

	Private Shared Sub Click(ByVal frm As Form, ByVal sButton As String)
		CType(frm.Controls(sButton), Button).PerformClick()
	End Sub

	''' <summary>
	''' Selecting one character makes SelectionColor report that character's colour, and it leaves
	''' the selection moved.
	''' </summary>
	Private Shared Function ColorAt(ByVal rtb As RichTextBox, ByVal iPos As Integer) As Color
		rtb.Select(iPos, 1)
		Return rtb.SelectionColor
	End Function

	Private Shared Function ShowMain() As frmMain
		Dim frm As New frmMain
		frm.Show()
		frm.Controls("rtbMain").Text = CODE
		Return frm
	End Function

	<Fact>
	Public Sub Sair_ClosesTheMainWindow()
		Dim frm As frmMain = ShowMain()
		Click(frm, "cmdExit")
		Assert.True(frm.IsDisposed)
	End Sub

	<Fact>
	Public Sub CarregaArquivo_LoadsAndColoursTheChosenFile()
		Dim sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "CarregaArquivo.vb")
		IO.File.WriteAllText(sFile, CODE.ToUpper())
		Using frm As frmMain = ShowMain(), tmrDialog As New Timer With {.Interval = 500}
			AddHandler tmrDialog.Tick, Sub()
										   ' The file dialog is the last form opened: type the name and accept it.
										   tmrDialog.Stop()
										   Dim dlgOpen As Form = Application.OpenForms(Application.OpenForms.Count - 1)
										   dlgOpen.ActiveControl.Text = sFile
										   CType(dlgOpen.AcceptButton, Button).PerformClick()
									   End Sub
			' The timer starts before the click because the file dialog is modal and holds this
			' thread until the tick handler accepts it.
			tmrDialog.Start()
			Click(frm, "cmdLoadFile")
			Dim rtb As RichTextBox = CType(frm.Controls("rtbMain"), RichTextBox)
			Assert.Equal(CODE.ToUpper(), rtb.Text)
			' The file is upper-case, so blue on DIM shows that keywords are found regardless of
			' case.
			Assert.Equal(Color.Blue, ColorAt(rtb, 0))
			Assert.StartsWith("Carrega Arquivo: ", frm.Controls("lblTime").Text)
		End Using
	End Sub

	<Fact>
	Public Sub ModoDeCor_ColoursKeywordsCommentsAndStringsAndShowsTheTime()
		Using frm As frmMain = ShowMain()
			Dim rtb As RichTextBox = CType(frm.Controls("rtbMain"), RichTextBox)
			Click(frm, "cmdColorCode")
			Assert.Equal(Color.Blue, ColorAt(rtb, 0))
			Assert.Equal(Color.DarkRed, ColorAt(rtb, CODE.IndexOf("""")))
			' The last If sits on the rem line, so green there shows that a keyword inside a REM
			' comment takes the comment colour.
			Assert.Equal(Color.Green, ColorAt(rtb, CODE.LastIndexOf("If")))
			Assert.StartsWith("Modo Cor: ", frm.Controls("lblTime").Text)
		End Using
	End Sub

	<Fact>
	Public Sub PararCor_PutsTheWholeTextInThePlainColour()
		Using frm As frmMain = ShowMain()
			Dim rtb As RichTextBox = CType(frm.Controls("rtbMain"), RichTextBox)
			Click(frm, "cmdColorCode")
			Click(frm, "cmdUncolor")
			For Each iPos As Integer In {0, CODE.IndexOf(""""), CODE.LastIndexOf("If")}
				Assert.Equal(Color.Black, ColorAt(rtb, iPos))
			Next
			Assert.StartsWith("Parar Cor: ", frm.Controls("lblTime").Text)
		End Using
	End Sub

	<Fact>
	Public Sub RecolorEntireText_FollowsTheLanguagesRules()
		Dim rtb As New RichTextBox With {.Text = CODE}
		Dim oColor As New clsColorRichTextBox(rtb) With {.ColorCode = True}
		' This selection is set before recolouring, and the next assertion expects it to be put
		' back.
		rtb.Select(3, 2)
		oColor.RecolorEntireText()
		Assert.Equal({3, 2}, {rtb.SelectionStart, rtb.SelectionLength})
		' Keyword inside an identifier and inside a string; apostrophe and "" inside a string.
		Assert.Equal(Color.Black, ColorAt(rtb, CODE.IndexOf("If")))
		For iPos As Integer = CODE.IndexOf("""") To CODE.IndexOf(" '") - 1
			Assert.Equal(Color.DarkRed, ColorAt(rtb, iPos))
		Next
		Assert.Equal(Color.Green, ColorAt(rtb, CODE.IndexOf("' If")))
		' Offset 6 into "rem If x" is the space after If, still inside the comment that runs to
		' the line's end.
		Assert.Equal(Color.Green, ColorAt(rtb, CODE.IndexOf("rem") + 6))
		' Length minus 5 is the x of the last line, which holds no keyword, string or comment.
		Assert.Equal(Color.Black, ColorAt(rtb, CODE.Length - 5))
	End Sub

	<Fact>
	Public Sub Typing_ColoursTheEditedLineOnlyWhileColorCodeIsOn()
		Dim rtb As New RichTextBox With {.Text = "x = 1"}
		Dim oColor As New clsColorRichTextBox(rtb)
		rtb.SelectAll()
		rtb.SelectionColor = Color.Red
		rtb.Select(0, 0)
		rtb.SelectedText = "If "
		' ColorCode is still off, so the TextChanged handler returns at once and the typed If
		' stays red instead of taking the keyword colour.
		Assert.Equal(Color.Red, ColorAt(rtb, 0))

		oColor.ColorCode = True
		rtb.Select(rtb.TextLength, 0)
		rtb.SelectedText = vbLf & "End If ' ok"
		Assert.Equal(rtb.TextLength, rtb.SelectionStart)
		Assert.Equal(Color.Blue, ColorAt(rtb, rtb.TextLength - 7))
		Assert.Equal(Color.Green, ColorAt(rtb, rtb.TextLength - 1))
	End Sub

	<Fact>
	Public Sub EditarEsquema_AppliesTheEditedColoursOnOkOnly()
		Dim oSchema As New clsColorRichTextBoxSchema
		Dim rtb As New RichTextBox With {.Text = "If"}
		Dim oColor As New clsColorRichTextBox(rtb) With {.ColorCode = True}
		For Each sButton As String In {"cmdCancel", "cmdOK"}
			Dim frm As New frmSchema(oSchema)
			AddHandler frm.Shown, Sub()
									  ' Edits the copy the grid shows; frm.m_Schema points at this
									  ' copy only after OK.
									  CType(CType(frm.Controls("pgSchema"), PropertyGrid).SelectedObject, clsColorRichTextBoxSchema).KeywordColor = Color.Red
									  Click(frm, sButton)
								  End Sub
			frm.ShowDialog()
			oColor.ColorSchema = New clsColorRichTextBoxSchema(frm.m_Schema)
			Assert.Equal(If(sButton = "cmdOK", Color.Red, Color.Blue), ColorAt(rtb, 0))
		Next
		' Both dialogs edited copies, so the schema they were given keeps its blue keywords.
		Assert.Equal(Color.Blue, oSchema.KeywordColor)
	End Sub

End Class
