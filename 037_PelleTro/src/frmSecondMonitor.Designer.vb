<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSecondMonitor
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents grdSales As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lblProductsNett As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblTotalPaid1 As System.Windows.Forms.Label
    Friend WithEvents lblTotalPaid As System.Windows.Forms.Label
    Friend WithEvents lblChange1 As System.Windows.Forms.Label
    Friend WithEvents lblChange As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents picPromo As System.Windows.Forms.PictureBox
    Friend WithEvents NetResize1 As Softgroup.NetResize.NetResize
    Friend WithEvents lblPromoInfo As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSecondMonitor))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblChange1 = New System.Windows.Forms.Label()
        Me.lblChange = New System.Windows.Forms.Label()
        Me.lblTotalPaid1 = New System.Windows.Forms.Label()
        Me.lblTotalPaid = New System.Windows.Forms.Label()
        Me.lblProductsNett = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.grdSales = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.picPromo = New System.Windows.Forms.PictureBox()
        Me.lblPromoInfo = New System.Windows.Forms.Label()
        Me.NetResize1 = New Softgroup.NetResize.NetResize(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPromo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(1, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(401, 596)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.lblChange1)
        Me.Panel2.Controls.Add(Me.lblChange)
        Me.Panel2.Controls.Add(Me.lblTotalPaid1)
        Me.Panel2.Controls.Add(Me.lblTotalPaid)
        Me.Panel2.Controls.Add(Me.lblProductsNett)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.lblMsg)
        Me.Panel2.Controls.Add(Me.grdSales)
        Me.Panel2.Location = New System.Drawing.Point(0, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(400, 600)
        Me.Panel2.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(2, 511)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(392, 75)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 157
        Me.PictureBox1.TabStop = False
        '
        'lblChange1
        '
        Me.lblChange1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblChange1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblChange1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChange1.ForeColor = System.Drawing.Color.Black
        Me.lblChange1.Location = New System.Drawing.Point(288, 535)
        Me.lblChange1.Name = "lblChange1"
        Me.lblChange1.Size = New System.Drawing.Size(107, 31)
        Me.lblChange1.TabIndex = 156
        Me.lblChange1.Text = "0.00"
        Me.lblChange1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblChange1.Visible = False
        '
        'lblChange
        '
        Me.lblChange.AutoSize = True
        Me.lblChange.BackColor = System.Drawing.Color.Transparent
        Me.lblChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChange.ForeColor = System.Drawing.Color.Black
        Me.lblChange.Location = New System.Drawing.Point(227, 541)
        Me.lblChange.Name = "lblChange"
        Me.lblChange.Size = New System.Drawing.Size(55, 16)
        Me.lblChange.TabIndex = 155
        Me.lblChange.Text = "Change"
        Me.lblChange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblChange.Visible = False
        '
        'lblTotalPaid1
        '
        Me.lblTotalPaid1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotalPaid1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalPaid1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalPaid1.ForeColor = System.Drawing.Color.White
        Me.lblTotalPaid1.Location = New System.Drawing.Point(103, 534)
        Me.lblTotalPaid1.Name = "lblTotalPaid1"
        Me.lblTotalPaid1.Size = New System.Drawing.Size(107, 31)
        Me.lblTotalPaid1.TabIndex = 154
        Me.lblTotalPaid1.Text = "0.00"
        Me.lblTotalPaid1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotalPaid1.Visible = False
        '
        'lblTotalPaid
        '
        Me.lblTotalPaid.AutoSize = True
        Me.lblTotalPaid.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalPaid.ForeColor = System.Drawing.Color.Black
        Me.lblTotalPaid.Location = New System.Drawing.Point(30, 540)
        Me.lblTotalPaid.Name = "lblTotalPaid"
        Me.lblTotalPaid.Size = New System.Drawing.Size(70, 16)
        Me.lblTotalPaid.TabIndex = 153
        Me.lblTotalPaid.Text = "Total Paid"
        Me.lblTotalPaid.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTotalPaid.Visible = False
        '
        'lblProductsNett
        '
        Me.lblProductsNett.BackColor = System.Drawing.Color.Crimson
        Me.lblProductsNett.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblProductsNett.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductsNett.ForeColor = System.Drawing.Color.White
        Me.lblProductsNett.Location = New System.Drawing.Point(289, 474)
        Me.lblProductsNett.Name = "lblProductsNett"
        Me.lblProductsNett.Size = New System.Drawing.Size(107, 31)
        Me.lblProductsNett.TabIndex = 152
        Me.lblProductsNett.Text = "0.00"
        Me.lblProductsNett.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(193, 480)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(95, 16)
        Me.Label21.TabIndex = 151
        Me.Label21.Text = "Products Total"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.White
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Black
        Me.lblMsg.Location = New System.Drawing.Point(3, 4)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(396, 41)
        Me.lblMsg.TabIndex = 7
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdSales
        '
        Me.grdSales.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Both
        Me.grdSales.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grdSales.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.grdSales.ColumnInfo = resources.GetString("grdSales.ColumnInfo")
        Me.grdSales.ExtendLastCol = True
        Me.grdSales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdSales.Location = New System.Drawing.Point(1, 49)
        Me.grdSales.Name = "grdSales"
        Me.grdSales.Rows.MinSize = 30
        Me.grdSales.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdSales.Size = New System.Drawing.Size(400, 419)
        Me.grdSales.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("grdSales.Styles"))
        Me.grdSales.TabIndex = 6
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 5000
        '
        'picPromo
        '
        Me.picPromo.BackColor = System.Drawing.Color.Transparent
        Me.picPromo.Location = New System.Drawing.Point(403, 0)
        Me.picPromo.Name = "picPromo"
        Me.picPromo.Size = New System.Drawing.Size(389, 598)
        Me.picPromo.TabIndex = 1
        Me.picPromo.TabStop = False
        '
        'lblPromoInfo
        '
        Me.lblPromoInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblPromoInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPromoInfo.Location = New System.Drawing.Point(404, 2)
        Me.lblPromoInfo.Name = "lblPromoInfo"
        Me.lblPromoInfo.Size = New System.Drawing.Size(388, 596)
        Me.lblPromoInfo.TabIndex = 2
        Me.lblPromoInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NetResize1
        '
        Me.NetResize1.ParentControl = Me
        '
        'frmSecondMonitor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(792, 598)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblPromoInfo)
        Me.Controls.Add(Me.picPromo)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSecondMonitor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPromo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NetResize1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
