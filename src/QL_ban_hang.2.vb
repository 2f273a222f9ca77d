' Holds the state that the rest of this partial form class shares: one SQL connection, command and
' adapter that are reused for queries, two DataTables, fixed numeric tiers and flags. The
' constructor builds the designer controls, and Dispose releases them.
Imports System.Data.SqlClient
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Drawing.Printing

Partial Public Class QL_ban_hang
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    'khai bao bien cuc bo
    Dim sqlStr As String = ""
    ''' <summary>
    ''' Created with the form but with no connection string set here, so one must be assigned before
    ''' it is opened.
    ''' </summary>
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    Dim dt As New DataTable
    Dim dt_search_fast As New DataTable
    Dim kh_dua As Double = 0
    Dim thoilai As Double = 0
    Dim bole_alert As Boolean = True
    Dim bolen_review As Boolean = True
    Dim tenin1 As String = ""
    Dim tenin2 As String = ""
    ''' <summary>
    ''' The four tiers step down by 50000: 300000, 250000, 200000, 150000.
    ''' </summary>
    Dim gia1 As Double = 300000
    Dim gia2 As Double = 250000
    Dim gia3 As Double = 200000
    Dim gia4 As Double = 150000
    Dim gia_default As Double = 0
    Dim title_kh1 As String = ""
    Dim title_kh2 As String = ""
    Dim title_kh3 As String = ""
    Dim title_kh4 As String = ""
    Dim vitri As Integer = 1
    Dim tamtinh_bolen As Integer = 0
    Dim bolen_check_add_mon As Boolean = False
    Dim gt_km As Integer = 0
    Dim number_check_limit_used As Integer = 0
    Dim SoDong As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit dispose, and only if the
            ' designer created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
