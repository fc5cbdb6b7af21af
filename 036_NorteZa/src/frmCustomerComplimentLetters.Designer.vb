<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerComplimentLetters
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents grdComplimentList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Public WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdDisplay As System.Windows.Forms.Button
    Friend WithEvents cmdCheckAll As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdCheckAll = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.grdComplimentList = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker()
        Me.cmdDisplay = New System.Windows.Forms.Button()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grdComplimentList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.Panel3.Controls.Add(Me.lblCaption)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(872, 30)
        Me.Panel3.TabIndex = 35
        '
        'lblCaption
        '
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.White
        Me.lblCaption.Location = New System.Drawing.Point(8, 0)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(244, 22)
        Me.lblCaption.TabIndex = 4
        Me.lblCaption.Text = "Customer Compliments List"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.Panel1.Controls.Add(Me.cmdCheckAll)
        Me.Panel1.Controls.Add(Me.cmdClose)
        Me.Panel1.Controls.Add(Me.cmdPrint)
        Me.Panel1.Location = New System.Drawing.Point(-3, 680)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(849, 62)
        Me.Panel1.TabIndex = 36
        '
        'cmdCheckAll
        '
        Me.cmdCheckAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCheckAll.Location = New System.Drawing.Point(693, 8)
        Me.cmdCheckAll.Name = "cmdCheckAll"
        Me.cmdCheckAll.Size = New System.Drawing.Size(148, 48)
        Me.cmdCheckAll.TabIndex = 18
        Me.cmdCheckAll.Text = "&Check All"
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(13, 7)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(148, 48)
        Me.cmdClose.TabIndex = 17
        Me.cmdClose.Text = "&Close"
        '
        'cmdPrint
        '
        Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.Location = New System.Drawing.Point(161, 7)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(148, 48)
        Me.cmdPrint.TabIndex = 16
        Me.cmdPrint.Text = "&Print"
        '
        'grdComplimentList
        '
        Me.grdComplimentList.BackColor = System.Drawing.Color.White
        Me.grdComplimentList.ColumnInfo = "12,1,0,0,0,75,Columns:0{Width:1;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:55;Caption:""Sr.No"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:74;Caption:""Acc No"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:149;Caption:""Name"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:125;Caption:""Occassion Title"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:57;Caption:""Year"";AllowEditing:False;TextAlign:CenterCe" & _
            "nter;TextAlignFixed:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:84;Caption:""Occassion Date"";AllowEditing:False;TextAlign:CenterCenter;" & _
            "TextAlignFixed:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:37;Caption:""Print"";DataType:System.Boolean;TextAlign:CenterCenter;TextA" & _
            "lignFixed:CenterCenter;ImageAlign:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Width:45;Caption:""Printed"";AllowEditing:False;DataType:System.Boolean" & _
            ";ImageAlign:CenterCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "9{Width:76;Caption:""Printed By"";AllowEditing:False;DataType:System.String;TextAli" & _
            "gn:LeftCenter;}" & Global.Microsoft.VisualBasic.ChrW(9) & "10{Width:34;Caption:""Prints"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "11{Caption:""" & _
            "Printed Date Time"";AllowEditing:False;DataType:System.String;TextAlign:LeftCente" & _
            "r;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.grdComplimentList.ExtendLastCol = True
        Me.grdComplimentList.Location = New System.Drawing.Point(0, 89)
        Me.grdComplimentList.Name = "grdComplimentList"
        Me.grdComplimentList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdComplimentList.Size = New System.Drawing.Size(846, 580)
        Me.grdComplimentList.Styles = New C1.Win.C1FlexGrid.CellStyleCollection("Normal{BackColor:White;ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{Back" & _
            "Color:230, 240, 230;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:135, 159, 142;Border:Flat,1,ControlDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Hig" & _
            "hlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fro" & _
            "zen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9))
        Me.grdComplimentList.TabIndex = 37
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(191, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 24)
        Me.Label2.TabIndex = 100
        Me.Label2.Text = "Date Range"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpToDate
        '
        Me.dtpToDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToDate.Location = New System.Drawing.Point(382, 51)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Size = New System.Drawing.Size(92, 20)
        Me.dtpToDate.TabIndex = 99
        Me.dtpToDate.Value = New Date(2004, 5, 13, 0, 0, 0, 0)
        '
        'dtpFromDate
        '
        Me.dtpFromDate.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtpFromDate.CalendarTitleForeColor = System.Drawing.SystemColors.Info
        Me.dtpFromDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromDate.Location = New System.Drawing.Point(280, 51)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(92, 20)
        Me.dtpFromDate.TabIndex = 98
        Me.dtpFromDate.Value = New Date(2004, 9, 30, 0, 0, 0, 0)
        '
        'cmdDisplay
        '
        Me.cmdDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDisplay.Location = New System.Drawing.Point(504, 44)
        Me.cmdDisplay.Name = "cmdDisplay"
        Me.cmdDisplay.Size = New System.Drawing.Size(74, 34)
        Me.cmdDisplay.TabIndex = 101
        Me.cmdDisplay.Text = "&Display"
        '
        'frmCustomerComplimentLetters
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(845, 742)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdDisplay)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtpToDate)
        Me.Controls.Add(Me.dtpFromDate)
        Me.Controls.Add(Me.grdComplimentList)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmCustomerComplimentLetters"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.grdComplimentList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
