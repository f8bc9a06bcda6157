' Declares a print-preview form that holds a preview control, page setup, print and font dialogs,
' five print documents, and fields for page coordinates, paper size, text formats and fonts. The
' constructor runs InitializeComponent, and Dispose releases the component container when the form
' is disposed explicitly.
Imports System.Drawing.Printing

Partial Public Class GOPRI
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal and only if the container was created,
        ' because a finalizer pass must not touch other managed objects.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own resources are freed even without a
        ' container.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PrintPreviewControl1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument

    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox0001 As System.Windows.Forms.TextBox

    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents PrintDocument3 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument4 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument5 As System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' Created with the form, so this field is never Nothing.
    ''' </summary>
    Dim PPrintSetting As New PageSettings()
    Dim AXXX, AYYY, BXXX, BYYY, BPNOM, BPNON As Integer
    Dim CXXX, CYYY As Integer
    Dim XXTOP, YYTOP, XXWIDTH, YYHEIGHT, XXBOTTOM, YYBOTTOM As Integer
    Dim PAPERSIZEWIDTH, PAPERSIZEHEIGHT As Integer
    Dim stringFormat01 As New StringFormat
    Dim stringFormat02 As New StringFormat
    Dim stringFormat03 As New StringFormat
    ''' <summary>
    ''' These fonts start as Nothing until assigned.
    ''' </summary>
    Dim FONTST, FONTAP, FONTMP, FONTSP As Font

    Private FONTA, FONTB, FONTC As Font
    Dim NYYA, NYYB, NXXA, NXXB As Integer

End Class
