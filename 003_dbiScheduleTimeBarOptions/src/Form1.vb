Imports System.ComponentModel
Imports Dbi.WinControl.Schedule

''' <summary>
''' Summary description for Form1.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Required designer variable.
	''' </summary>	
	Private components As System.ComponentModel.IContainer

	Friend WithEvents checkBoxImageView As System.Windows.Forms.CheckBox

	''' <summary>
	''' Color.FromArgb with three arguments sets alpha to 255, so these colours are opaque;
	''' GREEN_DARK, for example, is red 33, green 115, blue 70. They are instance fields, set
	''' after the base Form constructor and before the body of New runs.
	''' </summary>
	Private GREEN_DARK As Color = Color.FromArgb(33, 115, 70)
	Private GREEN_LIGHT As Color = Color.FromArgb(159, 213, 183)
	Private GREEN_MEDIUM As Color = Color.FromArgb(96, 192, 126)
	''' <summary>
	''' The blue set follows the green one with dark, light and medium shades. The light shade
	''' (205, 230, 247) is the closest to white.
	''' </summary>
	Private BLUE_DARK As Color = Color.FromArgb(0, 114, 198)
	Private BLUE_LIGHT As Color = Color.FromArgb(205, 230, 247)
	Private BLUE_MEDIUM As Color = Color.FromArgb(102, 172, 222)

	''' <summary>
	''' The base constructor and the colour initialisers run first, then InitializeComponent.
	''' Until that call returns, the WithEvents control fields may still be Nothing.
	''' </summary>
	Public Sub New()
		'
		' Required for Windows Form Designer support
		'
		Me.InitializeComponent()

	End Sub

	''' <summary>
	''' Clean up any resources being used.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' Try/Finally makes MyBase.Dispose run even if disposing the container throws, so the
		' window handle and child controls are still released.
		Try
			' disposing is False on the finalizer path, where managed objects such as
			' components must not be touched. components is Nothing when no container was
			' created, and the check avoids a NullReferenceException.
			If disposing AndAlso (Not components Is Nothing) Then
				components.Dispose()
			End If
		Finally
			' Passing disposing on keeps the base Form's cleanup on the same path, explicit or
			' finalizer, as this override.
			MyBase.Dispose(disposing)
		End Try
	End Sub

End Class
