''' <summary>
''' Shows the reasons listed in General_ReasonList for the category in Popupoptions as buttons and
''' records the one picked. The caller sets Popupoptions before showing the form, Load closes it
''' when no reasons match and otherwise fills the panel, a button click copies that button's Tag
''' into SelectedOption and closes, and the caller then reads SelectedOption.
''' </summary>
Public Class frmPopUpOptions

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim _Popupoptions As String
    Property Popupoptions() As String
        Get
            Return _Popupoptions
        End Get
        Set(ByVal Value As String)
            _Popupoptions = Value
        End Set
    End Property
    Dim _SelectedOption As String
    Property SelectedOption() As String
        Get
            Return _SelectedOption
        End Get
        Set(ByVal Value As String)
            _SelectedOption = Value
        End Set
    End Property
    Private Sub frmPopUpOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Single quotes are doubled so the category can sit inside the SQL string literal.
        Dim rsRead As DataTable = LoadDataTable("Select count(Reason) from General_ReasonList where TableLinkedTo='" & Replace(Popupoptions, "'", "''") & "'")
        If rsRead.Rows.Count = 0 Then Me.Close()
        If rsRead.Rows(0).Item(0) = 0 Then Me.Close()
        rsRead.Dispose()
        DefaultPanelControl1.LoadButtons("Select distinct Reason,Reason from General_ReasonList where TableLinkedTo='" & Replace(Popupoptions, "'", "''") & "' Order by Reason", True, 16)
    End Sub

    Private Sub DefaultPanelControl1_aButtonClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles DefaultPanelControl1.aButtonClicked
        Dim DB As Button = sender
        ' SelectedOption is set only here, so it stays unset if the form closes without a button
        ' click.
        SelectedOption = DB.Tag
        Me.Close()
    End Sub
End Class
