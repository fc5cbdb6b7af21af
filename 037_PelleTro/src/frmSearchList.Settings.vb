Partial Public Class frmSearchList

    ''' <summary>
    ''' The CALRINO setting of General_ReasonList: "Yes" lets Select take every ticked row of the
    ''' grid (their ids as a quoted, comma separated list) instead of the current row only.
    ''' </summary>
    Private ReadOnly Property CALRINO() As String
        Get
            Dim dt As DataTable = LoadDataTable("Select Reason from General_ReasonList where TableLinkedTo='CALRINO'")
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return ""
            Return getStringValue(dt.Rows(0)(0), True)
        End Get
    End Property

End Class
