' A designer-generated part of a Friend UserControl that declares child controls: groups of combo
' boxes sharing a prefix and differing by Str or End plus a YY, MM, DD or GG suffix, text boxes,
' labels and two group boxes. It also declares six change events and backing fields for colour,
' font, enabled and style settings, each with a Short default of zero.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Tab12
    Inherits System.Windows.Forms.UserControl

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to each combo box's events, and the
    ''' binding follows whatever control is later assigned to the field.
    ''' </summary>
    Friend WithEvents NEAG04_cboHMNGNDStrYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboHMNGNDStrYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboHMNGNDStrYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboHMNGNDEndYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboHMNGNDEndYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboHMNGNDEndYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboHMNGNDEndYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboHMNGNDStrYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_txtHMNGNDGK As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Labels are WithEvents too, so their events can also be handled by Handles clauses.
    ''' </summary>
    Friend WithEvents _Label11_10 As System.Windows.Forms.Label
    Friend WithEvents _Label12_1 As System.Windows.Forms.Label
    Friend WithEvents _Label11_1 As System.Windows.Forms.Label
    Friend WithEvents _Label10_1 As System.Windows.Forms.Label
    Friend WithEvents _Label12_10 As System.Windows.Forms.Label
    Friend WithEvents _Label10_10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents NEAG04_cboSyokiboKyotakuServiceRiyo As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_txtRJNJuKyuNo As System.Windows.Forms.TextBox
    Friend WithEvents NEAG04_txtRJNSiCyoSNNo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Frame7 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The KYFDWN set has Str and End variants with YY, MM and DD suffixes but, unlike the HMNGND
    ''' set, no GG member.
    ''' </summary>
    Friend WithEvents NEAG04_cboKYFDWNStrYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboKYFDWNEndYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboKYFDWNEndYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboKYFDWNEndYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboKYFDWNStrYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboKYFDWNStrYMDMM As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' By Visual Basic rules, only code inside this class can raise these events with RaiseEvent,
    ''' and each handler must match its named delegate type.
    ''' </summary>
    Event BorderStyleChange As BorderStyleChangeEventHandler
    Event BackColorChange As BackColorChangeEventHandler
    Event BackStyleChange As BackStyleChangeEventHandler
    Event EnabledChange As EnabledChangeEventHandler
    Event ForeColorChange As ForeColorChangeEventHandler
    Event FontChange As FontChangeEventHandler

    ' The default or ambient value of the property. 
    Const m_def_BackColor As Short = 0
    ''' <summary>
    ''' Each default is a Short zero; assigned to m_Enabled it converts to False.
    ''' </summary>
    Const m_def_ForeColor As Short = 0
    Const m_def_Enabled As Short = 0
    Const m_def_BackStyle As Short = 0
    Const m_def_BorderStyle As Short = 0

    ' Local variables
    Dim m_BackColor As Integer
    ''' <summary>
    ''' Dim at class level makes these fields private; m_ForeColor starts at 0, m_Enabled at False
    ''' and m_Font at Nothing until assigned.
    ''' </summary>
    Dim m_ForeColor As Integer
    Dim m_Enabled As Boolean
    Dim m_Font As Font
    Dim m_BackStyle As Short
    Dim m_BorderStyle As Short
    Dim Ambient As AmbientProperties

    ' Expose events

End Class
