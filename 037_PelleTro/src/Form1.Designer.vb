Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPostcode As System.Windows.Forms.TextBox
    Friend WithEvents objFinder As PelleTro.FinderUK
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtBuilding As System.Windows.Forms.TextBox
    Friend WithEvents txtStreet As System.Windows.Forms.TextBox
    Friend WithEvents txtTown As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents lblError As System.Windows.Forms.Label
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.objFinder = New PelleTro.FinderUK
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPostcode = New System.Windows.Forms.TextBox
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.txtBuilding = New System.Windows.Forms.TextBox
        Me.txtStreet = New System.Windows.Forms.TextBox
        Me.txtTown = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.lblError = New System.Windows.Forms.Label
        Me.btnFind = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'objFinder
        '
        Me.objFinder.Location = New System.Drawing.Point(16, 256)
        Me.objFinder.Name = "objFinder"
        Me.objFinder.Size = New System.Drawing.Size(496, 160)
        Me.objFinder.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(192, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "What's your postcode?"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(192, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "What's the name of the company?"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(288, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "What's the name or number of the building?"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(192, 16)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "What's the name of the street?"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 208)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(192, 16)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "What's the name of the town or city?"
        '
        'txtPostcode
        '
        Me.txtPostcode.Location = New System.Drawing.Point(16, 32)
        Me.txtPostcode.Name = "txtPostcode"
        Me.txtPostcode.Size = New System.Drawing.Size(240, 20)
        Me.txtPostcode.TabIndex = 2
        Me.txtPostcode.Text = ""
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(16, 80)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(240, 20)
        Me.txtCompany.TabIndex = 2
        Me.txtCompany.Text = ""
        '
        'txtBuilding
        '
        Me.txtBuilding.Location = New System.Drawing.Point(16, 128)
        Me.txtBuilding.Name = "txtBuilding"
        Me.txtBuilding.Size = New System.Drawing.Size(240, 20)
        Me.txtBuilding.TabIndex = 2
        Me.txtBuilding.Text = ""
        '
        'txtStreet
        '
        Me.txtStreet.Location = New System.Drawing.Point(16, 176)
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.Size = New System.Drawing.Size(240, 20)
        Me.txtStreet.TabIndex = 2
        Me.txtStreet.Text = ""
        '
        'txtTown
        '
        Me.txtTown.Location = New System.Drawing.Point(16, 224)
        Me.txtTown.Name = "txtTown"
        Me.txtTown.Size = New System.Drawing.Size(240, 20)
        Me.txtTown.TabIndex = 2
        Me.txtTown.Text = ""
        '
        'lblAddress
        '
        Me.lblAddress.Location = New System.Drawing.Point(16, 439)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(272, 160)
        Me.lblAddress.TabIndex = 1
        '
        'lblError
        '
        Me.lblError.Location = New System.Drawing.Point(288, 439)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(224, 160)
        Me.lblError.TabIndex = 1
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(272, 224)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(80, 24)
        Me.btnFind.TabIndex = 3
        Me.btnFind.Text = "Find"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(180, 608)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 32)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Close"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(260, 608)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 32)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Confirm"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(520, 645)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.txtPostcode)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.txtBuilding)
        Me.Controls.Add(Me.txtStreet)
        Me.Controls.Add(Me.txtTown)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.objFinder)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.lblError)
        Me.Name = "Form1"
        Me.Text = "Address Search"
        Me.ResumeLayout(False)

    End Sub

End Class
