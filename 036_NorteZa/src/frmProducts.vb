' Holds the state of a Windows Forms product form. There are a few public values that callers can
' set or read on the instance (Mode, SelectedProductCode and newbarcode), two private numeric
' fields, and the control references declared WithEvents so that methods can bind to their events
' with Handles clauses.
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports System.Management
Imports System.IO.Ports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Public Class frmProducts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public String with no initializer, so it is Nothing until a caller sets it. VB's = operator
    ''' treats Nothing as equal to an empty string, but calling a String method on it throws a
    ''' NullReferenceException.
    ''' </summary>
    Public Mode As String
    ''' <summary>
    ''' Also Nothing by default. Because it is Public, any caller can overwrite it at any time, so
    ''' code reading it cannot assume a value was ever assigned.
    ''' </summary>
    Public SelectedProductCode As String
    ''' <summary>
    ''' Private Decimal that starts at 0. Decimal stores whole numbers of up to 28 digits exactly,
    ''' which is wider than the range of a Long.
    ''' </summary>
    Private lMaxLogId As Decimal
    ''' <summary>
    ''' Private Long that starts at 0. It is a 64-bit signed integer, so it holds values up to
    ''' 9,223,372,036,854,775,807 without overflow.
    ''' </summary>
    Private CheckBarCode1 As Long

    ''' <summary>
    ''' Declared WithEvents like the control fields below. Assigning a new object to any such field
    ''' detaches Handles-bound methods from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Friend WithEvents cmbProductUnitMeasure As System.Windows.Forms.ComboBox
    Friend WithEvents txtproductUnit As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents cmdAddMultiPricePromotion As System.Windows.Forms.Button
    Friend WithEvents cmbAisleLocation As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Public String that is Nothing until assigned. It sits among the control fields but holds
    ''' text rather than a control.
    ''' </summary>
    Public newbarcode As String
    ''' <summary>
    ''' Container for the form's non-visual components. It stays Nothing unless code assigns it, so
    ''' any Dispose call on it needs a Nothing check first, or it throws.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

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
    ''' These grids use the C1FlexGrid type imported at the top, so their cell, row and column calls
    ''' follow that library's API rather than the standard Windows Forms grid.
    ''' </summary>
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents grdVatPercentage As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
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
    ''' <summary>
    ''' The Checked value of each CheckBox is a Boolean, so each of these two boxes gives a
    ''' two-state flag unless its ThreeState property is turned on.
    ''' </summary>
    Friend WithEvents chkNottobeReordered As System.Windows.Forms.CheckBox
    Friend WithEvents chkNonStockableItem As System.Windows.Forms.CheckBox
End Class
