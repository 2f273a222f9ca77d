' Declares the designer-managed controls and the form-level state of a Windows Forms form; every
' partial part of the class shares these fields. The WithEvents fields let handlers bind through
' Handles clauses, and the plain fields carry values between the form's methods for as long as the
' form lives.
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class QL_ban_hang
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handlers can touch controls
    ''' directly.
    ''' </summary>
    Friend WithEvents ti_km As System.Windows.Forms.Timer
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bt_hattiep As System.Windows.Forms.Button

    ''' <summary>
    ''' Holds Nothing until it is assigned, so code that reads it earlier gets no connection text.
    ''' </summary>
    Dim sqlconec As String

    Dim sothuc1 As Double
    Dim sothuc2 As Double
    Dim sothuc3 As Double
    Dim sothuc4 As Double
    Dim tong1 As Double
    Dim tong2 As Double

    Dim tien_tratruoc As Double
    ''' <summary>
    ''' Unassigned DateTime fields hold DateTime.MinValue, so subtracting one from the current time
    ''' before it is set gives a huge span.
    ''' </summary>
    Dim ti_batdau As DateTime
    Dim ti_ketthuc As DateTime

    Dim alert_hight As Double
    Dim alert_low As Double

    Dim bolen_billhuy As String

    Dim title_bill As String
    Dim title_tongtien As String

    Dim gio_kh1 As String
    Dim gio_kh2 As String
    Dim gio_kh3 As String
    Dim gio_kh4 As String

    Dim tien_kh1 As Double
    Dim tien_kh2 As Double
    Dim tien_kh3 As Double
    Dim tien_kh4 As Double

    Dim bolen As Boolean

    Dim tong4 As Double
    Dim tong5 As Double

    Dim sl_mon_goi_thuc As Double

    Dim thoihian As DateTime

    Dim chuoi_date_bill As String

    Dim ti_sever As DateTime

    ''' <summary>
    ''' Matches the Win32 CS_NOCLOSE class-style bit, which disables the window's close command when
    ''' it is set.
    ''' </summary>
    Const CP_NOCLOSE_BUTTON As Integer = &H200

End Class
