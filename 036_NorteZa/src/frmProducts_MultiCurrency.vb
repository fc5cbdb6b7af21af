' Declares the state of a Windows Forms form and its controls, and imports ADODB so that library's
' types can be named without qualification. The form has two public string fields that callers can
' set, two private numeric fields, a component container, and WithEvents references to its panels,
' buttons, text boxes, combo boxes, check boxes, labels, group boxes, a two-page tab control and
' two C1FlexGrid grids. The class declares fields only, so none of them does anything on its own.
Imports ADODB
Partial Public Class frmProducts_MultiCurrency
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public, so any code holding the form can assign it, before or after the form is shown; it is
    ''' Nothing until something sets it.
    ''' </summary>
    Public Mode As String
    ''' <summary>
    ''' Also public and Nothing until set; reads of it should expect Nothing as well as an empty
    ''' string.
    ''' </summary>
    Public SelectedProductCode As String

    ''' <summary>
    ''' Decimal stores whole numbers of up to 28 digits exactly, without the rounding a Double would
    ''' bring; the field starts at 0.
    ''' </summary>
    Private lMaxLogId As Decimal
    ''' <summary>
    ''' Long is a 64-bit integer in Visual Basic .NET, so this field starts at 0 and covers far more
    ''' than a 32-bit Integer.
    ''' </summary>
    Private CheckBarCode1 As Long

    ''' <summary>
    ''' Typed as the IContainer interface, so any container implementation can be assigned; it is
    ''' Nothing until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to these controls' events, and assigning a
    ''' new control to the field moves those handlers to the new object. Friend makes the controls
    ''' reachable from anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdmin As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCounty As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtConditionsOfPurchase As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSupplierCode As System.Windows.Forms.TextBox
    Friend WithEvents txtTown As System.Windows.Forms.TextBox
    Friend WithEvents txtContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents txtSupplierName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A C1FlexGrid control, declared like the standard controls, so Handles clauses can bind to
    ''' its events the same way.
    ''' </summary>
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents grdVatPercentage As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Declaring TabPage1 and TabPage2 as fields does not put them into TabProducts; a page appears
    ''' only once it is added to the control's TabPages collection.
    ''' </summary>
    Friend WithEvents TabProducts As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmbCategoryLevel1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtCentralProductCode As System.Windows.Forms.TextBox
    Friend WithEvents txtProductName As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chkNottobeReordered As System.Windows.Forms.CheckBox
    Friend WithEvents chkNonStockableItem As System.Windows.Forms.CheckBox
    Friend WithEvents txtCatalogueDescription As System.Windows.Forms.TextBox
    Friend WithEvents cmbUnitOfSale As System.Windows.Forms.ComboBox
    Friend WithEvents txtCataloguePageNo As System.Windows.Forms.TextBox
    Friend WithEvents cmbCategoryLevel2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtPopUpNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtReorderLevel As System.Windows.Forms.TextBox
    Friend WithEvents txtMaxLevel As System.Windows.Forms.TextBox

End Class
