' Declares the fields of a designer-generated Windows Forms partial class: grids, buttons, group
' boxes and two context menus, along with private strings, a two-dimensional string array and
' iTextSharp PDF document and font objects that other parts of the class use. The Imports make
' OleDb data access, ExcelDataReader and iTextSharp types available to the rest of the class.
Imports System.Data.OleDb
Imports ExcelDataReader
Imports iTextSharp.text
Imports iTextSharp.text.pdf


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm6NöbetYeriBelirleme
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container held by the designer for non-visual components; declaring the controls below
    ''' WithEvents lets Handles clauses elsewhere in the class attach to their events.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GridYerler As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnDatayaAktar As System.Windows.Forms.Button
    Friend WithEvents MenuNöbetSil As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents BUHAFTAYISİLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BUHAFTAHARİÇDİĞERHAFTALARISİLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnKaydet2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents GridHaftalarDönem As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MenuMüdYrdYerlestir As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' All eight strings share one declaration and stay Nothing until code assigns them.
    ''' </summary>
    Private Nbtkod, NbtÖgrt, NbtGünü, NbtYeri, NbtDrum, NbtYerKodu, NbtMYrd, NbtTarih As String
    Private TBindex As Long

    Dim HaftaAdi As String

    ''' <summary>
    ''' Two-dimensional array that stays Nothing until it is sized with ReDim or assigned.
    ''' </summary>
    Dim NBTçiler As String(,)

    ''' <summary>
    ''' An iTextSharp Document has to be opened before content is added, and closed to finish the
    ''' output.
    ''' </summary>
    Private raporum As Document ' Document in iTextSharp
    Private tahoma As iTextSharp.text.pdf.BaseFont
    ''' <summary>
    ''' Each iTextSharp Font pairs a base font with a size and a style, so these seven can share the
    ''' single base font above.
    ''' </summary>
    Private font16b, font14b, font10b, font8, font8b, fontN, fontB As iTextSharp.text.Font
End Class
