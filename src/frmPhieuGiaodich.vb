' Partial form class joining the designer's constructor and disposal with form-level state shared
' by the rest of the class: a DataTable, DataView and SqlDataAdapter, plus flags, indexes and
' saved values.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPhieuGiaodich
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even when disposing the component container
        ' throws.
        Try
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
    ''' Each of these three objects is created once per form instance, when the instance is
    ''' constructed.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_view As New DataView
    Dim dt_adapter As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Both flags start as False, the Boolean default, until other code sets them.
    ''' </summary>
    Dim moi As Boolean, sua As Boolean
    Dim indext As Integer, indextct As Integer
    Dim strcapnhatmoi As String
    Dim mamhcu As String, makhcu As String
    Dim tragocsua, nolaisua As Double
    Dim trangthaisua As Integer

End Class
