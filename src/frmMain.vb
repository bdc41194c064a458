Option Explicit On 
Option Strict On

Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Enter your application code here "

#Region " Class Level Declarations "

	Private m_ColorRTB As ColorRichTextBox.clsColorRichTextBox

#End Region

#Region " Constructor "

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

#End Region

#Region " Main Entry Point "

	''' <summary>
	''' The main entry point for the application.
	''' </summary>
	<STAThread()> _
	Public Shared Sub Main()
	Application.Run(My.Forms.frmMain)
	End Sub

#End Region

#Region " Events "

	''' <summary>
	''' Every button handler uses m_ColorRTB, so it is created here before the form can take any
	''' clicks.
	''' </summary>
	Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
	'Used to perform any initialization tasks before the form is first shown
	m_ColorRTB = New ColorRichTextBox.clsColorRichTextBox(rtbMain)
	End Sub

	Private Sub cmdLoadFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLoadFile.Click
	'Allows the user to select a VB file and loads its whole text.

	Dim frmSelect As New OpenFileDialog

	Dim FileStream As StreamReader
	Dim lCurrentTicks As Long
	Dim tsSpan As TimeSpan

	frmSelect.InitialDirectory = Directory.GetCurrentDirectory
	frmSelect.Filter = "VB.NET files (*.vb)|*.vb"

	If (frmSelect.ShowDialog = DialogResult.OK) Then
		'create a filestream to the selected file
		FileStream = New StreamReader(frmSelect.FileName)
		Try
		'First set the colortext to false
		'This prevents a TEXT_CHANGED event from firing and 
		'the recoloring routine from firing as a result.
		m_ColorRTB.ColorCode = False

		'Now set the rich text box
		rtbMain.Text = FileStream.ReadToEnd()
		' Colouring is switched back on only after the whole text is in place, so recolouring runs
		' once on the full file.
		m_ColorRTB.ColorCode = True

		lCurrentTicks = Now.Ticks
		'Now, colorrichtext
		m_ColorRTB.RecolorEntireText()
		' Ticks count 100-nanosecond units, so 2,500,000 ticks is 250 ms, shown as 0.25 seconds.
		' Only the recolour is timed, not the file read.
		tsSpan = New TimeSpan(Now.Ticks - lCurrentTicks)
		lblTime.Text = "Carrega Arquivo: " & (tsSpan.TotalMilliseconds / 1000) & " segs."

		Finally
			FileStream.Close()
		End Try
	End If
	End Sub

	Private Sub cmdColorCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdColorCode.Click
	Dim lCurrentTicks As Long
	Dim tsSpan As TimeSpan

	m_ColorRTB.ColorCode = True
	lCurrentTicks = Now.Ticks
	m_ColorRTB.RecolorEntireText()
	tsSpan = New TimeSpan(Now.Ticks - lCurrentTicks)

	lblTime.Text = "Modo Cor: " & (tsSpan.TotalMilliseconds / 1000) & " segs."
	End Sub

	Private Sub cmdUncolor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUncolor.Click
	Dim lCurrentTicks As Long
	Dim tsSpan As TimeSpan

	' Only switching colouring off is timed here.
	lCurrentTicks = Now.Ticks
	m_ColorRTB.ColorCode = False
	tsSpan = New TimeSpan(Now.Ticks - lCurrentTicks)

	lblTime.Text = "Parar Cor: " & (tsSpan.TotalMilliseconds / 1000) & " segs."
	End Sub

	Private Sub cmdSchema_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSchema.Click

	Dim frmSchema As New frmSchema(m_ColorRTB.ColorSchema)

	'ShowDialog will block and call any required events like Load, Shown, Activated, etc
	frmSchema.ShowDialog()
	' This runs however the dialog was closed, because its result is not checked.
	m_ColorRTB.ColorSchema = New ColorRichTextBox.clsColorRichTextBoxSchema(frmSchema.m_Schema)
	frmSchema.Dispose()
	End Sub

	Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
	Me.Close()
	End Sub

#End Region

#End Region

End Class
