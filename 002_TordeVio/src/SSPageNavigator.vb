''' <summary>
''' Computes paging state for result sets held by SSData or SSDataCompact, and fetches the first,
''' next, previous or last page of rows as a DataTable. Each fetch copies the source's FetchLimit,
''' moves its StartRow, writes the limit back and calls GetData, reusing one shared table. StartRow
''' is read as the row just past the page on screen: NextPage fetches from it unchanged and
''' PreviousPage steps back two pages. SetReportNavigation turns Count, RecordSize and StartRow into
''' four link flags. Fetch failures are caught and reported through Errors instead of being thrown.
''' </summary>
Public Class SSPageNavigator
    ''' <summary>
    ''' Replaced by the argument on every navigation call for the matching source type.
    ''' </summary>
    Private pdata As New SSData
    Private dcdata As New SSDataCompact
    ''' <summary>
    ''' Working copy of the source's FetchLimit; since SSResultLimitValues is a Structure, a changed
    ''' StartRow reaches the source only after it is assigned back.
    ''' </summary>
    Private plimit As New SSResultLimitValues
    ''' <summary>
    ''' Shared result table, passed into each GetData call and replaced by what that call returns.
    ''' </summary>
    Private t As New DataTable
    ''' <summary>
    ''' Cleared on each successful fetch and filled on failure; before the first call its strings
    ''' are Nothing and HasErrors is False.
    ''' </summary>
    Private perrors As SSErrors

    ''' <summary>
    ''' Link flags set only by SetReportNavigation, so they stay False until it has been called.
    ''' </summary>
    Private fpl, npl, prl, lpl As Boolean


#Region "Properties"

    ''' <summary>
    ''' Returns a copy of the structure, so callers must read it again after each navigation call.
    ''' </summary>
    Public ReadOnly Property Errors() As SSErrors
        Get
            Return perrors
        End Get
    End Property

    Public ReadOnly Property First_Page_Link() As Boolean
        Get
            Return fpl
        End Get
    End Property

    Public ReadOnly Property Next_Page_Link() As Boolean
        Get
            Return npl
        End Get
    End Property

    Public ReadOnly Property Previous_Page_Link() As Boolean
        Get
            Return prl
        End Get
    End Property

    Public ReadOnly Property Last_Page_Link() As Boolean
        Get
            Return lpl
        End Get
    End Property

#End Region


#Region "Navigational Methods"

    ''' <summary>
    ''' The LinkLabels only hold Enabled flags that are copied into the four fields at the end; no
    ''' label is shown or returned. With one page or fewer (Count not above RecordSize), every link
    ''' is disabled.
    ''' </summary>
    Public Sub SetReportNavigation(ByVal ReportTable As DataTable, ByVal ReportData As SSData)
        Dim firstLink As New LinkLabel
        Dim nextLink As New LinkLabel
        Dim prevLink As New LinkLabel
        Dim lastLink As New LinkLabel
        Dim pagecount As Double
        Dim tempfloat As Double
        With ReportData
            Dim dp As SSResultLimitValues = .FetchLimit
            Dim recordcount As Long = .Count
            If recordcount > .FetchLimit.RecordSize Then
                ' StartRow equal to RecordSize means the first page is on screen, so there is
                ' nothing to go back to.
                If dp.StartRow = .FetchLimit.RecordSize Then
                    firstLink.Enabled = False
                    prevLink.Enabled = False
                Else
                    firstLink.Enabled = True
                    prevLink.Enabled = True
                End If

                ' tempfloat is the fraction of a partial last page, and times RecordSize it gives
                ' the leftover row count: Count 95 and RecordSize 10 give pagecount 9.5, tempfloat
                ' 0.5, so 5 rows.
                pagecount = .Count / .FetchLimit.RecordSize
                tempfloat = pagecount - Int(pagecount)

                If tempfloat = 0 Then
                    ' When pages divide evenly, forward moves stay open while StartRow has not
                    ' passed the start of the last page: with Count 100 and RecordSize 10,
                    ' StartRow 90 (rows 80-89 shown) allows Next, but 100 does not.
                    If .FetchLimit.StartRow <= (.Count - .FetchLimit.RecordSize) Then
                        nextLink.Enabled = True
                        lastLink.Enabled = True
                    Else
                        nextLink.Enabled = False
                        lastLink.Enabled = False
                    End If
                Else
                    ' Count minus the leftover rows is where the short last page begins, and CInt
                    ' rounds away floating error in the product: with Count 95 and RecordSize 10
                    ' the bound is 90, so StartRow 90 enables Next and anything past it disables
                    ' it.
                    If .FetchLimit.StartRow <= CInt(.Count - (.FetchLimit.RecordSize * tempfloat)) Then
                        nextLink.Enabled = True
                        lastLink.Enabled = True
                    Else
                        nextLink.Enabled = False
                        lastLink.Enabled = False
                    End If
                End If
            Else
                firstLink.Enabled = False
                lastLink.Enabled = False
                nextLink.Enabled = False
                prevLink.Enabled = False
            End If

            ' Only these fields outlive the call; the properties expose them.
            fpl = firstLink.Enabled
            npl = nextLink.Enabled
            prl = prevLink.Enabled
            lpl = lastLink.Enabled
        End With
    End Sub

    ''' <summary>
    ''' Applies the same rules as the SSData overload to an SSDataCompact source.
    ''' </summary>
    Public Sub SetReportNavigation(ByVal ReportTable As DataTable, ByVal ReportData As SSDataCompact)
        Dim firstLink As New LinkLabel
        Dim nextLink As New LinkLabel
        Dim prevLink As New LinkLabel
        Dim lastLink As New LinkLabel
        Dim pagecount As Double
        Dim tempfloat As Double
        With ReportData
            Dim dp As SSResultLimitValues = .FetchLimit
            Dim recordcount As Long = .Count
            If recordcount > .FetchLimit.RecordSize Then
                If dp.StartRow = .FetchLimit.RecordSize Then
                    firstLink.Enabled = False
                    prevLink.Enabled = False
                Else
                    firstLink.Enabled = True
                    prevLink.Enabled = True
                End If

                pagecount = .Count / .FetchLimit.RecordSize
                tempfloat = pagecount - Int(pagecount)

                If tempfloat = 0 Then
                    If .FetchLimit.StartRow <= (.Count - .FetchLimit.RecordSize) Then
                        nextLink.Enabled = True
                        lastLink.Enabled = True
                    Else
                        nextLink.Enabled = False
                        lastLink.Enabled = False
                    End If
                Else
                    If .FetchLimit.StartRow <= CInt(.Count - (.FetchLimit.RecordSize * tempfloat)) Then
                        nextLink.Enabled = True
                        lastLink.Enabled = True
                    Else
                        nextLink.Enabled = False
                        lastLink.Enabled = False
                    End If
                End If
            Else
                firstLink.Enabled = False
                lastLink.Enabled = False
                nextLink.Enabled = False
                prevLink.Enabled = False
            End If

            fpl = firstLink.Enabled
            npl = nextLink.Enabled
            prl = prevLink.Enabled
            lpl = lastLink.Enabled
        End With
    End Sub

#Region "SSData Navigation"
    ''' <summary>
    ''' Rewinds StartRow to 0 and fetches, which puts the first RecordSize rows on screen.
    ''' </summary>
    Public Function FirstPage(ByRef Data As SSData) As DataTable
        Try
            pdata = Data
            plimit = pdata.FetchLimit
            plimit.StartRow = 0
            ' The limit is a value copy, so it must be written back before GetData or the new
            ' StartRow would not be used.
            pdata.FetchLimit = plimit
            t = pdata.GetData(t, True)
            ' Success clears any error left by an earlier call.
            perrors.Description = String.Empty
            perrors.Message = String.Empty
            perrors.HasErrors = False
            Return t
        Catch ex As Exception
            ' Failures are not rethrown: the caller gets an empty table and must check
            ' Errors.HasErrors to tell it apart from an empty page.
            perrors.Description = My.MyResources.m5
            perrors.Message = ex.Message
            perrors.HasErrors = True
            Return New DataTable
        End Try
    End Function

    ''' <summary>
    ''' Fetches from the current StartRow without advancing it, relying on StartRow already pointing
    ''' past the page on screen.
    ''' </summary>
    Public Function NextPage(ByRef Data As SSData) As DataTable
        Try
            pdata = Data
            plimit = pdata.FetchLimit
            ' Once StartRow has run past the data, it is pulled back one full page from the end,
            ' so repeated Next at the end fetches the final RecordSize rows again: Count 95,
            ' RecordSize 10 and StartRow 100 give 85.
            If plimit.StartRow >= pdata.Count Then
                plimit.StartRow = pdata.Count - pdata.FetchLimit.RecordSize
            End If
            pdata.FetchLimit = plimit
            t = pdata.GetData(t, True)
            perrors.Description = String.Empty
            perrors.Message = String.Empty
            perrors.HasErrors = False
            Return t
        Catch ex As Exception
            perrors.Description = My.MyResources.m5
            perrors.Message = ex.Message
            perrors.HasErrors = True
            Return New DataTable
        End Try
    End Function

    ''' <summary>
    ''' Steps back from the row past the current page to the start of the page before it.
    ''' </summary>
    Public Function PreviousPage(ByRef Data As SSData) As DataTable
        Try
            pdata = Data
            plimit = pdata.FetchLimit
            Dim pagecount As Double = pdata.Count / pdata.FetchLimit.RecordSize
            Dim tempfloat As Double = pagecount - Int(pagecount)
            ' Even split means two pages back: with Count 100 and RecordSize 10, StartRow 30 (rows
            ' 20-29 shown) becomes 10.
            If tempfloat = 0 Then
                plimit.StartRow = plimit.StartRow - (pdata.FetchLimit.RecordSize * 2)
            Else
                ' A short last fetch means only the leftover rows plus one page are subtracted:
                ' Count 95, RecordSize 10 and StartRow 95 give 95 - (10 + 5) = 80. A full-size
                ' fetch falls back to two pages.
                If pdata.PreviousRecordReturnedCount <> pdata.FetchLimit.RecordSize Then
                    ' The Double result is converted to the Integer StartRow on assignment, which
                    ' rounds any floating error.
                    plimit.StartRow = plimit.StartRow - (pdata.FetchLimit.RecordSize + (pdata.FetchLimit.RecordSize * tempfloat))
                Else
                    plimit.StartRow = plimit.StartRow - (pdata.FetchLimit.RecordSize * 2)
                End If
            End If
            ' Clamped so going back from near the start lands on the first page instead of a
            ' negative offset.
            If plimit.StartRow < 0 Then
                plimit.StartRow = 0
            End If
            pdata.FetchLimit = plimit
            t = pdata.GetData(t, True)
            perrors.Description = String.Empty
            perrors.Message = String.Empty
            perrors.HasErrors = False
            Return t
        Catch ex As Exception
            perrors.Description = My.MyResources.m5
            perrors.Message = ex.Message
            perrors.HasErrors = True
            Return New DataTable
        End Try
    End Function

    ''' <summary>
    ''' Jumps to the start of the last page: one full page before the end when pages divide evenly,
    ''' otherwise the leftover rows before the end. Count 100 gives 90, and Count 95 with RecordSize
    ''' 10 gives 95 - 5 = 90.
    ''' </summary>
    Public Function LastPage(ByRef Data As SSData) As DataTable
        Try
            pdata = Data
            Dim pagecount As Double = pdata.Count / pdata.FetchLimit.RecordSize
            Dim tempfloat As Double = pagecount - Int(pagecount)
            plimit = pdata.FetchLimit
            If tempfloat = 0 Then
                plimit.StartRow = pdata.Count - pdata.FetchLimit.RecordSize
            Else
                plimit.StartRow = pdata.Count - (pdata.FetchLimit.RecordSize * tempfloat)
            End If
            pdata.FetchLimit = plimit
            t = pdata.GetData(t, True)
            perrors.Description = String.Empty
            perrors.Message = String.Empty
            perrors.HasErrors = False
            Return t
        Catch ex As Exception
            perrors.Description = My.MyResources.m5
            perrors.Message = ex.Message
            perrors.HasErrors = True
            Return New DataTable
        End Try
    End Function

#End Region

#Region "SSDataCompact Navigation"
    ''' <summary>
    ''' The SSDataCompact methods below follow the SSData ones step for step, keeping the source in
    ''' dcdata and leaving pdata untouched.
    ''' </summary>
    Public Function FirstPage(ByRef Data As SSDataCompact) As DataTable
        Try
            dcdata = Data
            plimit = dcdata.FetchLimit
            plimit.StartRow = 0
            dcdata.FetchLimit = plimit
            t = dcdata.GetData(t, True)
            perrors.Description = String.Empty
            perrors.Message = String.Empty
            perrors.HasErrors = False
            Return t
        Catch ex As Exception
            perrors.Description = My.MyResources.m5
            perrors.Message = ex.Message
            perrors.HasErrors = True
            Return New DataTable
        End Try
    End Function

    Public Function NextPage(ByRef Data As SSDataCompact) As DataTable
        Try
            dcdata = Data
            plimit = dcdata.FetchLimit
            If plimit.StartRow >= dcdata.Count Then
                plimit.StartRow = dcdata.Count - dcdata.FetchLimit.RecordSize
            End If
            dcdata.FetchLimit = plimit
            t = dcdata.GetData(t, True)
            perrors.Description = String.Empty
            perrors.Message = String.Empty
            perrors.HasErrors = False
            Return t
        Catch ex As Exception
            perrors.Description = My.MyResources.m5
            perrors.Message = ex.Message
            perrors.HasErrors = True
            Return New DataTable
        End Try
    End Function

    Public Function PreviousPage(ByRef Data As SSDataCompact) As DataTable
        Try
            dcdata = Data
            plimit = dcdata.FetchLimit
            Dim pagecount As Double = dcdata.Count / dcdata.FetchLimit.RecordSize
            Dim tempfloat As Double = pagecount - Int(pagecount)
            If tempfloat = 0 Then
                plimit.StartRow = plimit.StartRow - (dcdata.FetchLimit.RecordSize * 2)
            Else
                If dcdata.PreviousRecordReturnedCount <> dcdata.FetchLimit.RecordSize Then
                    plimit.StartRow = plimit.StartRow - (dcdata.FetchLimit.RecordSize + (dcdata.FetchLimit.RecordSize * tempfloat))
                Else
                    plimit.StartRow = plimit.StartRow - (dcdata.FetchLimit.RecordSize * 2)
                End If
            End If
            If plimit.StartRow < 0 Then
                plimit.StartRow = 0
            End If
            dcdata.FetchLimit = plimit
            t = dcdata.GetData(t, True)
            perrors.Description = String.Empty
            perrors.Message = String.Empty
            perrors.HasErrors = False
            Return t
        Catch ex As Exception
            perrors.Description = My.MyResources.m5
            perrors.Message = ex.Message
            perrors.HasErrors = True
            Return New DataTable
        End Try
    End Function

    Public Function LastPage(ByRef Data As SSDataCompact) As DataTable
        Try
            dcdata = Data
            Dim pagecount As Double = dcdata.Count / dcdata.FetchLimit.RecordSize
            Dim tempfloat As Double = pagecount - Int(pagecount)
            plimit = dcdata.FetchLimit
            If tempfloat = 0 Then
                plimit.StartRow = dcdata.Count - dcdata.FetchLimit.RecordSize
            Else
                plimit.StartRow = dcdata.Count - (dcdata.FetchLimit.RecordSize * tempfloat)
            End If
            dcdata.FetchLimit = plimit
            t = dcdata.GetData(t, True)
            perrors.Description = String.Empty
            perrors.Message = String.Empty
            perrors.HasErrors = False
            Return t
        Catch ex As Exception
            perrors.Description = My.MyResources.m5
            perrors.Message = ex.Message
            perrors.HasErrors = True
            Return New DataTable
        End Try
    End Function
#End Region

#End Region

End Class
