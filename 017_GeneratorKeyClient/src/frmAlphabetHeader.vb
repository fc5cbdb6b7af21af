Public Class frmAlphabetHeader

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' grpAlphabets and grpNumbers stay Nothing until InitializeComponent below has run.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region
    Private Sub frmAlphabetHeader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
