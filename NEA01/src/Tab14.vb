' Declares a user control holding a text box, a group box with three combo boxes, two more text
' boxes and several labels, plus private fields for colour, font, enabled and style values.
' Because the controls are declared WithEvents, any Handles clause in the class can bind to their
' events.
Option Strict Off
Option Explicit On

Imports System.Math
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports GrapeCity.Spreadsheet

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Tab14
	Inherits System.Windows.Forms.UserControl
#Region "Windows フォーム デザイナーで生成されたコード "

	Private components As System.ComponentModel.IContainer
	Friend WithEvents NEAG04_txtKNPHKNNo As System.Windows.Forms.TextBox
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Frame6 As System.Windows.Forms.GroupBox
	Friend WithEvents NEAG04_cboSanwariStrYMDMM As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboSanwariStrYMDDD As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboSanwariStrYMDGG As System.Windows.Forms.ComboBox
	Friend WithEvents Label26 As System.Windows.Forms.Label
	Friend WithEvents Label27 As System.Windows.Forms.Label
	Friend WithEvents Label28 As System.Windows.Forms.Label
	Friend WithEvents Label29 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label30 As System.Windows.Forms.Label
	Friend WithEvents NEAG04_txtPostCode3Bit As System.Windows.Forms.TextBox
	Friend WithEvents NEAG04_txtPostCode4Bit As System.Windows.Forms.TextBox
	Friend WithEvents Label31 As System.Windows.Forms.Label

#End Region
	
	
	''' <summary>
	''' Each default is zero and typed Short, so assigning one to the Integer or Boolean fields
	''' below relies on implicit conversion, which Option Strict Off permits.
	''' </summary>
	Const m_def_BackColor As Short = 0
	Const m_def_ForeColor As Short = 0
	Const m_def_Enabled As Short = 0
	Const m_def_BackStyle As Short = 0
	Const m_def_BorderStyle As Short = 0
	
	''' <summary>
	''' Colours are kept as Integer values rather than Color structures.
	''' </summary>
	Private m_BackColor As Integer
	Private m_ForeColor As Integer
	Private m_Enabled As Boolean
	Private m_Font As System.Drawing.Font
	Private m_BackStyle As Short
	Private m_BorderStyle As Short
	
	Private Ambient As System.Windows.Forms.AmbientProperties
End Class
