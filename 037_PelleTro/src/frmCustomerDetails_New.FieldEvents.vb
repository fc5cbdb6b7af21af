' Handles field-level events on the customer details form. Several handlers fill or unlock fields:
' numeric entry comes from a pop-up keypad, address fields come from a lookup dialog, and age is
' worked out from a typed birth year. Combo contents come from the database through Conn, with
' quoted text passed through FixQuotes. The doctor, sphere and cylinder buttons open the general
' reason-list editor modally, then requery General_ReasonList and rebind the combos through
' FillCMB so edits made in the dialog show at once.
Imports System.Data.SqlClient
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmCustomerDetails_New
    Inherits System.Windows.Forms.Form

    Private Sub txtCreditLimit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCreditLimit.Click
        Dim i As New frmNumPad
        i.DiscType = False
        i.CallingForm = "Credit Limit"
        i.ShowDialog()
        ' Only a positive keypad value replaces the text, so zero or an empty entry leaves the
        ' existing limit untouched.
        If i.EnteredDiscount > 0 Then
            txtCreditLimit.Text = i.EnteredDiscount
        End If
    End Sub

    Private Sub cmdCategory1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub cmdCategory2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub cmbActivity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbActivity.SelectedIndexChanged
        If cmbActivity.Text <> "" Then
            ' The subquery turns the chosen activity name into its ID, so the sub-activity list
            ' always follows the activity shown.
            FillCombo(cmbSubActivity, "Select Sub_Activity_Name from Customer_Sub_Activities where Activity_ID=(Select Activity_Id from Customer_Activities where Activity_Name='" & FixQuotes(cmbActivity.Text) & "') order by Sub_Activity_Name")
        End If
    End Sub

    Private Sub cmbCustomerType_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustomerType.SelectedIndexChanged
        If cmbCustomerType.Text <> "" Then
            ' rs is the class-level recordset shared with the rest of the form, and it is closed
            ' again at the end of this block.
            rs = Conn.Execute("Select Credit_Available from Customer_Types where Customer_Type='" & FixQuotes(cmbCustomerType.Text) & "'")
            ' The credit limit is unlocked only when the customer type allows credit and the
            ' branch record marks a head office. If Branch_Information has no rows, Enabled keeps
            ' whatever state it had before.
            If rs.Fields(0).Value = "Y" Then
                Dim r1 As ADODB.Recordset = New Recordset
                r1 = Conn.Execute("Select Br_HeadOffice from Branch_Information")
                If Not r1.EOF Then
                    If r1.Fields(0).Value = "Y" Then
                        txtCreditLimit.Enabled = True
                    Else
                        txtCreditLimit.Enabled = False
                    End If
                End If
                r1.Close()
            Else
                txtCreditLimit.Enabled = False
            End If
            rs.Close()
        End If

    End Sub

    Private Sub txtCreditLimit_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCreditLimit.KeyPress
        onlyNumbers(txtCreditLimit, e, False, True)

    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As New Form1
        i.ShowDialog()
        ' The address values are copied back without checking how the dialog closed, so whatever
        ' the dialog holds overwrites all five fields.
        txtAddressLine1.Text = i.Address1
        txtaddressLine2.Text = i.address2
        txtTown.Text = i.Town
        txtCounty.Text = i.County
        txtPostCode.Text = i.PostCode
    End Sub

    Private Sub gbMeasurements_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Panel1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub


    Private Sub txtyear_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtyear.TextChanged
        ' Only a full four-character year triggers the calculation. Prefixing 01/01 makes day and
        ' month identical, so the parse reads the same under either day-first or month-first
        ' cultures.
        If Len(txtyear.Text) = 4 Then
            Dim time As DateTime
            If Not DateTime.TryParse("01/01/" & txtyear.Text, time) Then Exit Sub

            ' DateDiff in years counts calendar-year boundaries. For a year ten before the current
            ' one, that gives 10, and the age shown is 9.
            txtAge.Text = Convert.ToInt32(DateDiff(DateInterval.Year, time, Date.Today)) - 1
        End If
    End Sub

    Private Sub cmbDocname_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmbDocname_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDocname.SelectionChangeCommitted
        ' SelectedValue is the ReasonID, because FillCMB sets it as ValueMember, so the document
        ' number shows that ID rather than the reason text.
        txtdocno.Text = cmbDocname.SelectedValue
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim frmgr As New frmGeneralReasonList
        frmgr.TableLinked = "Doctors"
        frmgr.ShowDialog()
        Dim dt As New DataTable
        dt = LoadDataTable("Select ReasonID,Reason from General_ReasonList where TableLinkedTo='Doctors'")
        FillCMB(cmbDocname, dt)
    End Sub

    Private Sub FillCMB(ByVal CMB As ComboBox, ByVal Dat As DataTable)
        With CMB
            ' Clearing the DataSource first forces a full rebind to the reloaded table. The member
            ' names must match the Reason and ReasonID columns selected by the callers.
            .DataSource = Nothing
            .DataSource = Dat
            .DisplayMember = "Reason"
            .ValueMember = "ReasonID"
        End With
    End Sub

    Private Sub btnSpAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnSpAdd.Click
        Dim frmgr As New frmGeneralReasonList
        frmgr.TableLinked = "SPHERE"
        frmgr.ShowDialog()
        Dim dt As New DataTable
        dt = LoadDataTable("Select ReasonID,Reason from General_ReasonList where TableLinkedTo='SPHERE'")
        ' Left and right get separate tables because two combos bound to one DataTable share a
        ' currency manager and would move their selection together.
        Dim dtR As New DataTable
        dtR = LoadDataTable("Select ReasonID,Reason from General_ReasonList where TableLinkedTo='SPHERE'")
        FillCMB(cmbsphereL, dt)
        FillCMB(cmbsphereR, dtR)
    End Sub

    Private Sub btnCylinderAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnCylinderAdd.Click
        Dim frmgr As New frmGeneralReasonList
        frmgr.TableLinked = "CYLINDER"
        frmgr.ShowDialog()
        Dim dt As New DataTable
        dt = LoadDataTable("Select ReasonID,Reason from General_ReasonList where TableLinkedTo='CYLINDER'")
        Dim dtR As New DataTable
        dtR = LoadDataTable("Select ReasonID,Reason from General_ReasonList where TableLinkedTo='CYLINDER'")
        FillCMB(CmbCylinderL, dt)
        FillCMB(CmbCylinderR, dtR)
        dt.Dispose()
    End Sub

    Private Sub txtDepAge_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub txtDepAge_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDepAge.KeyPress
        onlyNumbers(txtDepAge, e, False, False)
    End Sub

End Class
