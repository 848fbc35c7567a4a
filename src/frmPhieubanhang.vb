' Declares the designer half of a Windows Forms form class: the disposal override, the control
' fields, a few form-level state fields and the constructor. The controls are DevExpress text,
' date, combo and label editors, two grid controls with their views, plain buttons, a check box
' and two radio buttons. The constructor only calls InitializeComponent. Field initializers for
' the data objects run before it. The state fields are Private yet visible to every partial
' declaration of this class, so any part of the form can share them.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPhieubanhang
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form's own cleanup run even if disposing the component
        ' container throws.
        Try
            ' The container is disposed only on the explicit path, where disposing is True, and
            ' only when it exists. It stays Nothing if no designer component needed one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses anywhere in the class attach to these controls. A handler
    ''' attaches when its field is assigned, so each field is Nothing and raises nothing until set.
    ''' </summary>
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblHTTT As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNgaylap As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTenKH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMaKH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblKhachhang As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSophieu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSophieu As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dNgaylap As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cobHTTT As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmdMoi As System.Windows.Forms.Button
    Friend WithEvents cmdThoat As System.Windows.Forms.Button
    Friend WithEvents cmdIn As System.Windows.Forms.Button
    Friend WithEvents cmdSua As System.Windows.Forms.Button
    Friend WithEvents cmdXoa As System.Windows.Forms.Button
    Friend WithEvents cmdBoqua As System.Windows.Forms.Button
    Friend WithEvents cmdLuu As System.Windows.Forms.Button
    Friend WithEvents txtTenMH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTenMH As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtThanhtien As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblThanhtien As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDongia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDongia As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDVT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDVT As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMaMH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblMaMH As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents dDenngay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblDenngay As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dTungay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblTungay As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gv1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents chkNgayHT As System.Windows.Forms.CheckBox
    Friend WithEvents gv2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents txtConno As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDatra As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNocu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblConno As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDatra As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNocu As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSL As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSoLuong As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmdXem As System.Windows.Forms.Button
    Friend WithEvents cmdInDS As System.Windows.Forms.Button
    Friend WithEvents lblKhachHangT As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMakhT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTenKHT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents rdoTrahang As System.Windows.Forms.RadioButton
    Friend WithEvents rdoBanhang As System.Windows.Forms.RadioButton

    'My Khai bao
    Dim dt_table As New DataTable
    ''' <summary>
    ''' The table, view and adapter are created by field initializers before the constructor body
    ''' runs. They exist for the form's whole life and start empty and unconnected, with no rows, no
    ''' source table and no commands.
    ''' </summary>
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlDataAdapter

    'bien kiem tra cho cac nut lenh
    Dim moi, sua As Boolean
    ''' <summary>
    ''' With no assignment, moi and sua above start False, these integers start at 0 and the strings
    ''' below start as Nothing. Code that reads them before setting them sees those defaults.
    ''' </summary>
    Dim indext As Integer
    Dim indextct As Integer
    Dim strcapnhatmoi As String
    ' Bien xu ly form sua 
    Dim mamhcu, makhcu As String
    ''' <summary>
    ''' Dim at class level makes these Private to the class but shared across its partial
    ''' declarations. A value set in one handler is still there for a later one.
    ''' </summary>
    Dim htttsua, strngaysua, makhsua As String
    Dim trangthaisua As Integer

    ''' <summary>
    ''' Every control field is Nothing until InitializeComponent runs, so any code that touches
    ''' controls belongs after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
