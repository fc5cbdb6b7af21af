' Declares the state of a Windows Forms window for entering and showing one customer's details.
' Public fields let callers set values from outside. A private ADODB recordset and a Boolean flag
' hold data for the instance. The WithEvents controls cover names, address, contact numbers,
' account settings, dates and a second tab page of paired L and R inputs. The Crystal Reports
' Imports bring report engine types into scope, and the VB alias lets Microsoft.VisualBasic
' functions be written as VB.Name.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports VB = Microsoft.VisualBasic
Imports System.Net.Mime.MediaTypeNames
Imports System.Drawing.Imaging
Imports PelleTro.ManageCustomer
Partial Public Class frmCustomerDetails_New
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public String with no initializer, so it reads Nothing until assigned from inside or outside
    ''' the class; nothing in these declarations restricts which strings it may hold.
    ''' </summary>
    Public mode As String
    ''' <summary>
    ''' Long is 64-bit and starts at 0, so an ID above 2,147,483,647, for example 3,000,000,000,
    ''' fits here but would overflow if copied into an Integer.
    ''' </summary>
    Public SelectedID As Long
    ''' <summary>
    ''' Dim at class level makes the field Private; it holds a classic ADO COM Recordset, is Nothing
    ''' until one is created, and every instance method of this form sees the same object.
    ''' </summary>
    Dim rs As ADODB.Recordset
    ''' <summary>
    ''' Private Boolean that starts as False for each new instance of the form.
    ''' </summary>
    Dim VM As Boolean
    ''' <summary>
    ''' Public String that is Nothing until assigned; it is separate from the txtAccNo text box, so
    ''' the two only match if code copies one into the other.
    ''' </summary>
    Public CustomerAccNumber As String
    ''' <summary>
    ''' IContainer tracks components added to it, and disposing the container disposes each of them,
    ''' so components placed in it need no separate disposal.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly. WithEvents lets
    ''' methods with a Handles clause attach to the control's events, and assigning a new object to
    ''' the field moves those handlers onto it.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdCategory2 As System.Windows.Forms.Button
    Friend WithEvents cmdCategory1 As System.Windows.Forms.Button
    Friend WithEvents cmbSubActivity As System.Windows.Forms.ComboBox
    Friend WithEvents cmbActivity As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    ''' <summary>
    ''' One TabControl hosts both TabPage1 and TabPage2 declared below; only the selected page's
    ''' controls are visible at a time, but all of them exist and keep their values.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtaddressLine2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAccNo As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtPopUpNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox.Text is always a String, so a limit held here needs converting before arithmetic;
    ''' VB's Val, for example, reads "12abc" as 12 and stops at the first character it cannot parse.
    ''' </summary>
    Friend WithEvents txtCreditLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox with the default DropDown style accepts typed text that is not one of its Items,
    ''' so Text and SelectedIndex can disagree, with SelectedIndex at -1.
    ''' </summary>
    Friend WithEvents cmbCustomerType As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtPostCode As System.Windows.Forms.TextBox
    Friend WithEvents txtCounty As System.Windows.Forms.TextBox
    Friend WithEvents txtTown As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' DateTimePicker.Value always holds a DateTime, so a date here is never empty unless
    ''' ShowCheckBox is used and Checked is read as well.
    ''' </summary>
    Friend WithEvents dtpAccOpenedDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txt_Dr_WorkNumber As System.Windows.Forms.TextBox
    Friend WithEvents txt_Dr_MobileNumber As System.Windows.Forms.TextBox
    Friend WithEvents txt_Dr_HomeNumber As System.Windows.Forms.TextBox
    Friend WithEvents txt_Dr_Name_Address As System.Windows.Forms.TextBox
    Friend WithEvents txt_cust_HomeNumber As System.Windows.Forms.TextBox
    Friend WithEvents txt_cust_MobileNumber As System.Windows.Forms.TextBox
    Friend WithEvents txt_cust_WorkNumber As System.Windows.Forms.TextBox
    Friend WithEvents txt_cust_FaxNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtAddressLine1 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtHearAboutUs As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtMiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbTitle As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' Same rule as the other pickers: a value is always present, and it defaults to the current
    ''' date and time when the control is created.
    ''' </summary>
    Friend WithEvents dtp_DOB As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpCustomerSignedDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label48 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox.Checked is a plain Boolean, but when ThreeState is on, only CheckState can tell the
    ''' indeterminate state apart.
    ''' </summary>
    Friend WithEvents chkCustomerSigned As System.Windows.Forms.CheckBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtTratmentFor As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents cmbGender As System.Windows.Forms.ComboBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents chkDoNotPrintOnInvoice As System.Windows.Forms.CheckBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Second page of TabControl1, grouping the L and R ComboBoxes, TextBoxes and RadioButtons that
    ''' follow.
    ''' </summary>
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents gbMeasurements As System.Windows.Forms.GroupBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents CmbCylinderL As System.Windows.Forms.ComboBox
    Friend WithEvents cmbsphereL As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCylinderR As System.Windows.Forms.ComboBox
    Friend WithEvents cmbsphereR As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents gbVisit As System.Windows.Forms.GroupBox
    Friend WithEvents txtVisitDate As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtVisitNum As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents gbDoc As System.Windows.Forms.GroupBox
    Friend WithEvents cmbDocname As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' RadioButtons that share one parent container are mutually exclusive, so checking one clears
    ''' the other. Each pair can only keep its own choice if it sits in a container apart from the
    ''' other pairs.
    ''' </summary>
    Friend WithEvents RdSphereLP As System.Windows.Forms.RadioButton
    Friend WithEvents RdSphereLM As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents RdSphereRM As System.Windows.Forms.RadioButton
    Friend WithEvents RdSphereRP As System.Windows.Forms.RadioButton
    Friend WithEvents txtAxisL As System.Windows.Forms.TextBox
    Friend WithEvents txtAxisR As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtAdditionL As System.Windows.Forms.TextBox
    Friend WithEvents txtAdditionR As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtParamL As System.Windows.Forms.TextBox
    Friend WithEvents txtParamR As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtBCurrveL As System.Windows.Forms.TextBox
    Friend WithEvents txtBCurrveR As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtDiameterL As System.Windows.Forms.TextBox
    Friend WithEvents txtDiameterR As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtPowerL As System.Windows.Forms.TextBox
    Friend WithEvents txtPowerR As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtIPDL As System.Windows.Forms.TextBox
    Friend WithEvents txtIPDR As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents txtDECR As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like the other pickers, this one always yields a date, so a value is present even when the
    ''' user never touched it.
    ''' </summary>
    Friend WithEvents dtpNextVisit As System.Windows.Forms.DateTimePicker
    Friend WithEvents ChkComplimentry As System.Windows.Forms.CheckBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDName As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtDepAge As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    ''' <summary>
    ''' The same exclusivity rule applies: these four RadioButtons stay independent as two pairs
    ''' only if each pair has its own parent container.
    ''' </summary>
    Friend WithEvents RdCylinderLeftMI As System.Windows.Forms.RadioButton
    Friend WithEvents RdCylinderLeftPL As System.Windows.Forms.RadioButton
    Friend WithEvents RdCylinderRightPL As System.Windows.Forms.RadioButton
    Friend WithEvents RdCylinderRightMI As System.Windows.Forms.RadioButton
    Friend WithEvents cmbParamBaseL As System.Windows.Forms.ComboBox
    Friend WithEvents cmbParamBaseR As System.Windows.Forms.ComboBox
    Friend WithEvents txtDECL As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Checked is False by default, so a new form starts with this option cleared unless code or
    ''' the designer sets it.
    ''' </summary>
    Friend WithEvents chkDependent As System.Windows.Forms.CheckBox
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents txtdocno As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Age and year are TextBoxes, not numeric controls, so their values arrive as text and need
    ''' converting before any comparison or calculation.
    ''' </summary>
    Friend WithEvents txtAge As System.Windows.Forms.TextBox
    Friend WithEvents txtyear As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btnSpAdd As System.Windows.Forms.Button
    Friend WithEvents btnCylinderAdd As System.Windows.Forms.Button
End Class
