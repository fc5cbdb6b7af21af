Imports System.Collections
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports PelleTro.postcodeanywhere.services
''' <summary>
''' ListBox that walks a postcode lookup one step at a time. Each step is kept in History so the
''' user can step back.
''' </summary>
Public Class FinderUK
    Inherits System.Windows.Forms.ListBox


    ' Make use of the object generator to set up the appropriate key values
    Public AccountCode As String
    ''' <summary>
    ''' Passed with AccountCode on every service call.
    ''' </summary>
    Public LicenseKey As String
    Public MachineId As String

    Public Sub New()
        m_objList = New ArrayList
        ' The service's address, from the PostcodeLookupUrl setting when one is given. It is read here,
        ' before any proxy exists: under Mono, making a web service proxy turns the settings over to the
        ' web configuration, where this setting is not found.
        m_strLookupUrl = getStringValue(System.Configuration.ConfigurationManager.AppSettings("PostcodeLookupUrl"), True)
    End Sub

    Protected m_strLookupUrl As String



    ''' <summary>
    ''' Nothing until Find runs, so Find must be called before FindNext or FindPrevious. A
    ''' double-click before then does nothing.
    ''' </summary>
    Public History As ArrayList
    Public SingleStepSearch As Boolean
    Public GetPostzone As Boolean

    Protected m_strOrganisation, m_strBuilding, m_strStreet, m_strTown, m_strPostcode, m_strPropertyId As String
    Protected m_objList As ArrayList


    ''' <summary>
    ''' DisplayMember and ValueMember bind to the Id and Description property names as strings, so
    ''' renaming them breaks the list binding.
    ''' </summary>
    Protected Class ListItem
        Protected m_strId, m_strDescription As String

        Public ReadOnly Property Id() As String
            Get
                Return (m_strId)
            End Get
        End Property

        Public ReadOnly Property Description() As String
            Get
                Return (m_strDescription)
            End Get
        End Property

        Public Sub New(ByVal Id As String, ByVal Description As String)
            m_strId = Id
            m_strDescription = Description
        End Sub
    End Class

    <Serializable()> _
     Public Enum enQueryType
        ByOutcode
        ByPostcode
        ByPostcodeFiltered
        ByBuilding
        ByStreet
        ByStreetFiltered
        ByOrganisation

        ByStreetKey
        ByLocalityKey

        Fetch

        Cleanse

        None
    End Enum

    ''' <summary>
    ''' One lookup step: the query, the key taken from the chosen list item, and how many rows it
    ''' returned (0 until the search completes).
    ''' </summary>
    <Serializable()> _
    Public Structure HistoryItem
        Public Id As String
        Public QueryType As enQueryType
        Public Count As Integer
    End Structure

    Public Event SelectedAddressChanged(ByVal What As Address)
    Public Event ListUpdated(ByVal Items As Integer)
    Public Event CantFindPrevious()
    Public Event ErrorMessage(ByVal Message As String)

#Region "Helpers"
    ''' <summary>
    ''' Double-clicking an entry drills into it.
    ''' </summary>
    Protected Overrides Sub OnDoubleClick(ByVal e As System.EventArgs)
        If Me.History Is Nothing Then Exit Sub
        FindNext()
    End Sub

    ''' <summary>
    ''' Starts a fresh search and discards earlier steps. Postcode is read with .Length, as is
    ''' Building when a full postcode is given, so pass empty strings rather than Nothing.
    ''' </summary>
    Public Sub Find(ByVal Organisation As String, ByVal Building As String, ByVal Street As String, ByVal Town As String, ByVal Postcode As String, ByVal PropertyId As String)
        Me.History = New ArrayList
        Me.m_strOrganisation = Organisation
        Me.m_strBuilding = Building
        Me.m_strStreet = Street
        Me.m_strTown = Town
        Me.m_strPostcode = Postcode
        Me.m_strPropertyId = PropertyId
        FindNext()
    End Sub

    Public Sub FindNext()
        Dim oNewItem As New HistoryItem
        Dim O As New HistoryItem


        ' The branch order decides which query runs first: a property id beats a postcode, and a
        ' postcode beats the name fields. A postcode longer than 4 characters counts as full, and
        ' 2 to 4 as an outcode only.
        If Me.History.Count = 0 Then
            If Me.m_strPropertyId <> String.Empty Then
                oNewItem.QueryType = enQueryType.Fetch
                oNewItem.Id = Me.m_strPropertyId
                oNewItem.Count = 0
            ElseIf Me.m_strPostcode.Length > 4 Then ' Full postcode
                If Me.m_strBuilding.Length > 0 Then
                    oNewItem.QueryType = enQueryType.ByPostcodeFiltered
                    oNewItem.Id = String.Empty
                    oNewItem.Count = 0
                Else
                    oNewItem.QueryType = enQueryType.ByPostcode
                    oNewItem.Id = String.Empty
                    oNewItem.Count = 0
                End If
            ElseIf Me.m_strPostcode.Length > 1 Then ' Just the outcode
                oNewItem.QueryType = enQueryType.ByOutcode
                oNewItem.Id = String.Empty
                oNewItem.Count = 0
            ElseIf Me.m_strOrganisation <> String.Empty AndAlso Me.m_strStreet = String.Empty AndAlso Me.m_strBuilding = String.Empty Then
                oNewItem.QueryType = enQueryType.ByOrganisation
                oNewItem.Id = String.Empty
                oNewItem.Count = 0
            ElseIf Me.m_strStreet <> String.Empty AndAlso Me.m_strOrganisation = String.Empty AndAlso Me.m_strBuilding = String.Empty Then
                oNewItem.QueryType = enQueryType.ByStreet
                oNewItem.Id = String.Empty
                oNewItem.Count = 0
            ElseIf Me.m_strBuilding <> String.Empty AndAlso Me.m_strTown <> String.Empty AndAlso Me.m_strStreet = String.Empty Then
                oNewItem.QueryType = enQueryType.ByBuilding
                oNewItem.Id = String.Empty
                oNewItem.Count = 0
            ElseIf Me.m_strTown <> String.Empty AndAlso Me.m_strOrganisation = String.Empty AndAlso Me.m_strBuilding = String.Empty Then
                oNewItem.QueryType = enQueryType.ByStreet
                oNewItem.Id = String.Empty
                oNewItem.Count = 0
            ElseIf Me.m_strTown <> String.Empty AndAlso Me.m_strStreet <> String.Empty AndAlso Me.m_strBuilding <> String.Empty Then
                oNewItem.QueryType = enQueryType.ByStreetFiltered
                oNewItem.Id = String.Empty
                oNewItem.Count = 0
            Else
                oNewItem.QueryType = enQueryType.Cleanse
                oNewItem.Id = String.Empty
                oNewItem.Count = 0
            End If


            Me.History.Add(oNewItem)


            PerformSearch()
        Else
            ' Later steps need a chosen item, whose Id keys the next query.
            If Me.SelectedItem Is Nothing Then Exit Sub

            O = Me.History(Me.History.Count - 1)

            ' Outcode lists lead to localities, then streets, then Fetch. Street searches lead to
            ' street keys, and every other list goes straight to Fetch.
            Select Case O.QueryType
                Case enQueryType.ByOutcode
                    oNewItem.QueryType = enQueryType.ByLocalityKey
                Case enQueryType.ByPostcode
                    oNewItem.QueryType = enQueryType.Fetch
                Case enQueryType.ByPostcodeFiltered
                    oNewItem.QueryType = enQueryType.Fetch
                Case enQueryType.ByBuilding
                    oNewItem.QueryType = enQueryType.Fetch
                Case enQueryType.ByStreet
                    oNewItem.QueryType = enQueryType.ByStreetKey
                Case enQueryType.ByStreetFiltered
                    oNewItem.QueryType = enQueryType.Fetch
                Case enQueryType.ByOrganisation
                    oNewItem.QueryType = enQueryType.Fetch
                Case enQueryType.ByStreetKey
                    oNewItem.QueryType = enQueryType.Fetch
                Case enQueryType.ByLocalityKey
                    oNewItem.QueryType = enQueryType.ByStreetKey
                Case enQueryType.Cleanse
                    oNewItem.QueryType = enQueryType.Fetch
                Case enQueryType.Fetch
                    oNewItem.QueryType = enQueryType.Fetch

            End Select

            oNewItem.Count = 0
            oNewItem.Id = Me.SelectedValue.ToString


            Me.History.Add(oNewItem)
            PerformSearch()
        End If
    End Sub
    ''' <summary>
    ''' Steps back to the last list the user actually chose from.
    ''' </summary>
    Public Sub FindPrevious()

        Dim oTemp As New HistoryItem

        ' If no items in History, there is nothing to go back to
        If Me.History.Count = 0 Then
            RaiseEvent CantFindPrevious()
        Else
            ' Remove last item from history
            Me.History.RemoveAt(Me.History.Count - 1)

            ' Keep removing single-result items from History until we hit
            ' a list (Count <> 1) or we run out of history items
            While True
                ' If History empties here, the PerformSearch below returns at once and leaves the
                ' list as it is.
                If Me.History.Count = 0 Then
                    RaiseEvent CantFindPrevious()
                    Exit While
                End If

                oTemp = Me.History(Me.History.Count - 1)
                ' A Count of 1 means PerformSearch stepped past it automatically, so showing it
                ' again would just step forward again.
                If oTemp.Count = 1 Then
                    Me.History.RemoveAt(Me.History.Count - 1)
                Else
                    Exit While
                End If
            End While
        End If

        ' Now repeat the search for the last remaining item
        PerformSearch()
    End Sub


#End Region


    ''' <summary>
    ''' Runs the query of the last History step, using the stored search fields or that step's Id.
    ''' </summary>
    Private Sub PerformSearch()


        Dim Params As DataSet


        Dim objPAFSvc As New postcodeanywhere.services.LookupUK()
        If m_strLookupUrl <> "" Then objPAFSvc.Url = m_strLookupUrl

        Dim oHistoryItem As New HistoryItem
        Dim Results As PelleTro.postcodeanywhere.services.AddressResults

        If Me.History.Count = 0 Then
            Exit Sub
        End If

        oHistoryItem = Me.History(Me.History.Count - 1)

        Select Case oHistoryItem.QueryType
            Case enQueryType.ByOutcode
                Params = objPAFSvc.ByOutcode_DataSet(Me.m_strPostcode, AccountCode, LicenseKey, "")

            Case enQueryType.ByPostcode
                Params = objPAFSvc.ByPostcode_DataSet(Me.m_strPostcode, AccountCode, LicenseKey, "")

            Case enQueryType.ByPostcodeFiltered
                Params = objPAFSvc.ByPostcodeFiltered_DataSet(Me.m_strPostcode, Me.m_strBuilding, AccountCode, LicenseKey, "")

            Case enQueryType.ByBuilding
                Params = objPAFSvc.ByBuilding_Dataset(Me.m_strBuilding, False, Me.m_strTown, AccountCode, LicenseKey, "")

            Case enQueryType.ByStreet
                Params = objPAFSvc.ByStreet_Dataset(Me.m_strStreet, Me.m_strTown, False, AccountCode, LicenseKey, "")

            Case enQueryType.ByStreetFiltered
                Params = objPAFSvc.ByStreetFiltered_Dataset(Me.m_strStreet, Me.m_strTown, Me.m_strBuilding, AccountCode, LicenseKey, "")

            Case enQueryType.ByOrganisation
                Params = objPAFSvc.ByOrganisation_DataSet(Me.m_strOrganisation, Me.m_strTown, False, AccountCode, LicenseKey, "")

            Case enQueryType.ByStreetKey
                Params = objPAFSvc.ByStreetKey_DataSet(oHistoryItem.Id, AccountCode, LicenseKey, "")

            Case enQueryType.ByLocalityKey
                Params = objPAFSvc.ByLocalityKey_DataSet(oHistoryItem.Id, AccountCode, LicenseKey, "")

            Case enQueryType.Cleanse
                Params = objPAFSvc.Cleanse_DataSet(String.Empty, Me.m_strStreet, Me.m_strOrganisation, Me.m_strBuilding, Me.m_strTown, String.Empty, AccountCode, LicenseKey, "")

            Case enQueryType.Fetch

                ' GetPostzone asks for the geographic content type instead of the expanded
                ' address.
                If GetPostzone Then
                    Results = objPAFSvc.FetchAddress(oHistoryItem.Id, _
                                    postcodeanywhere.services.enLanguage.enLanguageEnglish, _
                                     postcodeanywhere.services.enContentType.enContentGeographicAddress, AccountCode, LicenseKey, "")

                Else
                    Results = objPAFSvc.FetchAddress(oHistoryItem.Id, _
                      postcodeanywhere.services.enLanguage.enLanguageEnglish, _
                       postcodeanywhere.services.enContentType.enContentExpandedAddress, AccountCode, LicenseKey, "")

                End If

                If Results.IsError Then
                    RaiseEvent ErrorMessage(Results.ErrorMessage)
                    Exit Sub
                Else

                    ' Only the first address is reported; the list and History are left unchanged.
                    If Results.Results IsNot Nothing AndAlso Results.Results.Length > 0 Then
                        RaiseEvent SelectedAddressChanged(Results.Results(0))
                    End If
                    Exit Sub

                End If


        End Select


        If FoundError(Params) Then Exit Sub

        ' An empty result leaves the previous list shown and drops this step from History.
        If Params.Tables(0).Rows.Count = 0 Then
            Me.History.RemoveAt(Me.History.Count - 1)
            MsgBox("No addresses on your search criteria", MsgBoxStyle.Information, AppTitle)
            Exit Sub
        End If

        ' HistoryItem is a structure, so oHistoryItem is a copy. The entry is replaced so History
        ' keeps the Count that FindPrevious relies on.
        oHistoryItem.Count = Params.Tables(0).Rows.Count
        Me.History.RemoveAt(Me.History.Count - 1)
        Me.History.Add(oHistoryItem)

        Select Case oHistoryItem.QueryType
            Case enQueryType.Fetch
                Exit Sub
            Case Else

                ' DataSource is cleared before rebinding because m_objList is the same ArrayList
                ' each time, and rebinding the same object would not refresh the list.
                Select Case Params.Tables(0).Rows.Count
                    Case 0
                        Me.m_objList.Clear()

                        Me.DataSource = Nothing
                        Me.Items.Add(New FinderUK.ListItem("", "(no matching items found)"))

                        Me.DataSource = m_objList
                        Me.DisplayMember = "Description"
                        Me.ValueMember = "Id"
                        Me.Enabled = False

                    Case 1

                        Me.m_objList.Clear()

                        Me.DataSource = Nothing
                        Me.Items.Add(New FinderUK.ListItem(Params.Tables(0).Rows(0)("ID").ToString, Params.Tables(0).Rows(0)("DESCRIPTION").ToString))
                        Me.m_objList.Add(New FinderUK.ListItem(Params.Tables(0).Rows(0)("ID").ToString, Params.Tables(0).Rows(0)("DESCRIPTION").ToString))
                        Me.DataSource = Me.m_objList
                        Me.DisplayMember = "Description"
                        Me.ValueMember = "Id"
                        ' A single match is selected and followed at once by FindNext, so one-item
                        ' lists never wait for the user. This is why FindPrevious skips Count = 1
                        ' steps.
                        Me.SelectedIndex = 0
                        Dim intDepth As Integer = Me.History.Count
                        Me.FindNext()
                        Me.Enabled = True
                        If Me.History.Count > intDepth AndAlso CType(Me.History(Me.History.Count - 1), HistoryItem).Count > 0 Then Exit Sub
                    Case Else

                        Me.m_objList.Clear()
                        Me.DataSource = Nothing
                        For Each Location As DataRow In Params.Tables(0).Rows
                            Me.m_objList.Add(New FinderUK.ListItem(Location.Item("ID").ToString, Location.Item("DESCRIPTION").ToString))
                        Next
                        Me.DataSource = Me.m_objList
                        Me.DisplayMember = "Description"
                        Me.ValueMember = "Id"

                        Me.Enabled = True
                End Select
        End Select


        ' Only list steps report a row count, because Fetch steps return before this.
        RaiseEvent ListUpdated(Params.Tables(0).Rows.Count)


    End Sub

  
    ''' <summary>
    ''' Service errors arrive as an "ERRORS" table. Exactly one row counts as an error, and its
    ''' message comes from the second column.
    ''' </summary>
    Private Function FoundError(ByVal What As DataSet) As Boolean
        If What.Tables("ERRORS") IsNot Nothing AndAlso What.Tables("ERRORS").Rows.Count = 1 Then
            RaiseEvent ErrorMessage(What.Tables("ERRORS").Rows(0).Item(1).ToString)
            Return True
        End If

        Return False
    End Function

    Private Function FoundError(ByVal What As AddressResults) As Boolean
        If What.IsError Then
            RaiseEvent ErrorMessage(What.ErrorMessage)
            Return True
        End If
        Return False
    End Function

  
End Class
