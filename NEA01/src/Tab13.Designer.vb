<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Tab13
    Inherits System.Windows.Forms.UserControl

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents NEAG04_cboTokGenTai As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboTokSinchuKbn As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboTokKaisaKbn As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_txtTokTatoGenGak As System.Windows.Forms.TextBox
    Friend WithEvents NEAG04_txtTokJurRouGenGak As System.Windows.Forms.TextBox
    Friend WithEvents NEAG04_txtTokJurTokGenGak As System.Windows.Forms.TextBox
    Friend WithEvents NEAG04_txtTokUniKoGenGak As System.Windows.Forms.TextBox
    Friend WithEvents NEAG04_txtTokUniJunGenGak As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
    Friend WithEvents NEAG04_txtTokSyokugenGak As System.Windows.Forms.TextBox
    Friend WithEvents NEAG04_cboTokStrYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboTokStrYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboTokStrYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboTokEndYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboTokEndYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboTokEndYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboTokStrYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents _Label11_10 As System.Windows.Forms.Label
    Friend WithEvents _Label12_1 As System.Windows.Forms.Label
    Friend WithEvents _Label11_1 As System.Windows.Forms.Label
    Friend WithEvents _Label10_1 As System.Windows.Forms.Label
    Friend WithEvents _Label12_10 As System.Windows.Forms.Label
    Friend WithEvents _Label10_10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents NEAG04_txtFukuKeigenRt As System.Windows.Forms.TextBox
    Friend WithEvents NEAG04_cboFukuStrYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboFukuEndYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboFukuEndYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboFukuEndYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboFukuStrYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboFukuStrYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboFukuEndYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboFukuStrYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents _Label12_12 As System.Windows.Forms.Label
    Friend WithEvents _Label10_6 As System.Windows.Forms.Label
    Friend WithEvents _Label11_6 As System.Windows.Forms.Label
    Friend WithEvents _Label10_3 As System.Windows.Forms.Label
    Friend WithEvents _Label11_3 As System.Windows.Forms.Label
    Friend WithEvents _Label12_3 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Frame6 As System.Windows.Forms.GroupBox
    Friend WithEvents NEAG04_txtTokSyokugenGakTan As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents NEAG04_txtTokSin3GenGak As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents NEAG04_txtTokSin2GenGak As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents NEAG04_cboTokEndYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label

    Public Event BorderStyleChange As BorderStyleChangeEventHandler
    Public Event BackColorChange As BackColorChangeEventHandler
    Public Event BackStyleChange As BackStyleChangeEventHandler
    Public Event EnabledChange As EnabledChangeEventHandler
    Public Event ForeColorChange As ForeColorChangeEventHandler
    Public Event FontChange As FontChangeEventHandler

    Private Const m_def_BackColor As Short = 0
    Private Const m_def_ForeColor As Short = 0
    Private Const m_def_Enabled As Short = 0
    Private Const m_def_BackStyle As Short = 0
    Private Const m_def_BorderStyle As Short = 0
    Private m_BackColor As Integer
    Private m_ForeColor As Integer
    Private m_Enabled As Boolean
    Private m_Font As Font
    Private m_BackStyle As Short
    Private m_BorderStyle As Short
    Private Ambient As AmbientProperties

    Public Shadows Event Click As ClickEventHandler
    Public Event DblClick As DblClickEventHandler
    Public Shadows Event KeyDown As KeyDownEventHandler
    Public Shadows Event KeyPress As KeyPressEventHandler
    Public Shadows Event KeyUp As KeyUpEventHandler
    Public Shadows Event MouseDown As MouseDownEventHandler
    Public Shadows Event MouseMove As MouseMoveEventHandler
    Public Shadows Event MouseUp As MouseUpEventHandler

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

End Class
