Option Explicit On 

Imports System.Windows.Forms

Module modCommon
    Public mIntSelectedCol As Integer

    Public Sub LoadDatFile()
        Dim objStreamReader As IO.StreamReader
        Dim strTitle As String

        Try
            ' The file holds four lines: a title, the IP, a title, the port. The titles are read
            ' only to be skipped.
            objStreamReader = New IO.StreamReader(My.Application.Info.DirectoryPath & "\connect.dat")

            strTitle = objStreamReader.ReadLine
            frmMain.strServerIP = objStreamReader.ReadLine()
            strTitle = objStreamReader.ReadLine
            frmMain.strServerPort = objStreamReader.ReadLine()
            objStreamReader.Close()

        Catch eX As Exception
            frmMain.strServerIP = Nothing
            frmMain.strServerPort = Nothing
        End Try

    End Sub

    Public Sub SaveDatFile(ByVal strIP As String, ByVal strPort As String)
        ' Opened outside the Try, so a failure to create the file reaches the caller.
        Dim objStreamWriter As New IO.StreamWriter(My.Application.Info.DirectoryPath & "\connect.dat")

        Try
            ' These title lines are what LoadDatFile skips, so the four-line order must match.
            objStreamWriter.WriteLine("[JaldetiaCM Enterprise Server IP Address]")
            objStreamWriter.WriteLine(strIP)
            objStreamWriter.WriteLine("[JaldetiaCM Enterprise Server Port]")
            objStreamWriter.WriteLine(strPort)
            objStreamWriter.Flush()
            objStreamWriter.Close()
        Catch eX As Exception
            objStreamWriter.Close()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Puts a stored custom date field into its picker. The value was saved as the picker's text:
    ''' a dd/MM/yyyy date is read in that layout whatever the culture and switches the picker to
    ''' dd/MM/yyyy, and a time-only value is placed on today's date and keeps the picker's format.
    ''' </summary>
    Public Sub LoadCustomFieldDate(ByVal objDate As DateTimePicker, ByVal strValue As String)
        Dim dtValue As DateTime
        If Not DateTime.TryParseExact(strValue, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, dtValue) Then
            dtValue = CDate(strValue)
        End If
        If dtValue.Date = DateTime.MinValue.Date Then
            objDate.Value = Today.Add(dtValue.TimeOfDay)
        Else
            objDate.CustomFormat = "dd/MM/yyyy"
            objDate.Format = DateTimePickerFormat.Custom
            objDate.Value = dtValue
        End If
    End Sub

    ''' <summary>
    ''' Sorts a list view on the clicked column as the list screens do: the first row decides
    ''' numeric, date or text, and a second click on the same column reverses the order.
    ''' </summary>
    Public Sub SortListViewColumn(ByVal objListView As ListView, ByVal intColumn As Integer)
        Dim objSort As New SortClass
        Try
            objSort.column = intColumn
            If IsNumeric(objListView.Items(0).SubItems(intColumn).Text.Trim) Then
                objSort.SortType = 3
            ElseIf IsDate(objListView.Items(0).SubItems(intColumn).Text.Trim) Then
                objSort.SortType = 2
            Else
                objSort.SortType = 1
            End If
            If mIntSelectedCol = intColumn Then
                objSort.AltSort = True
                mIntSelectedCol = -1
            Else
                mIntSelectedCol = intColumn
            End If
            objListView.ListViewItemSorter = objSort
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The ids (item text) of the selected rows as "4,7,9".</summary>
    Public Function SelectedItemsIDList(ByVal objListView As ListView) As String
        Dim strIDList As String = ""
        For Each objItem As ListViewItem In objListView.SelectedItems
            strIDList &= objItem.Text & ","
        Next
        Return strIDList.TrimEnd(","c)
    End Function

    ''' <summary>
    ''' Opens the assign-to screen for the selected rows of a list, as the support cases list does:
    ''' one row goes as its id, several as a list of ids.
    ''' </summary>
    Public Sub ShowAssignTo(ByVal strItemType As String, ByVal objListView As ListView, ByVal strGroupBy As String, ByVal strFilter As String, ByVal intFolderID As Integer)
        If objListView.SelectedItems.Count = 0 Then Exit Sub
        frmAssignTo.Show()
        frmAssignTo.Focus()
        frmAssignTo.strItemType = strItemType
        frmAssignTo.objItemsListView = objListView
        frmAssignTo.strItemsGroupBy = strGroupBy
        frmAssignTo.strItemsFilter = strFilter
        frmAssignTo.intItemsEditFolderID = intFolderID
        If objListView.SelectedItems.Count > 1 Then
            frmAssignTo.intItemID = 0
            frmAssignTo.strItemListID = SelectedItemsIDList(objListView)
        Else
            frmAssignTo.intItemID = objListView.SelectedItems(0).Text
        End If
    End Sub

    Public Class SortClass
        Implements System.Collections.IComparer

        Private mColumn As Integer
        Private mSortType As Integer
        Private m_bAltSort As Boolean

        Public Property column() As Integer
            Get
                Return mColumn
            End Get
            Set(ByVal Value As Integer)
                mColumn = Value
            End Set
        End Property

        Public Property SortType() As Integer
            Get
                Return mSortType
            End Get
            Set(ByVal Value As Integer)
                mSortType = Value
            End Set
        End Property

        Public Property AltSort() As Boolean
            Get
                Return m_bAltSort
            End Get
            Set(ByVal Value As Boolean)
                m_bAltSort = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns 0, meaning equal, whenever a sub-item is missing or its text does not convert,
        ''' since the Catch leaves Result unset.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim lvwItem_x As ListViewItem
            Dim lvwItem_y As ListViewItem
            Dim Result As Integer

            lvwItem_x = CType(x, ListViewItem)
            lvwItem_y = CType(y, ListViewItem)

            Try
                ' 1 is text, 2 is date, 3 is numeric; any other value sorts as text. AltSort
                ' reverses each order.
                Select Case mSortType
                    Case 1     'Text
                        If m_bAltSort Then
                            Result = String.Compare(lvwItem_y.SubItems(mColumn).Text, lvwItem_x.SubItems(mColumn).Text)
                        Else
                            Result = String.Compare(lvwItem_x.SubItems(mColumn).Text, lvwItem_y.SubItems(mColumn).Text)
                        End If
                    Case 2     'Date
                        If m_bAltSort Then
                            ' Alternate sort swaps the DateDiff arguments, giving newest first.
                            ' Text that cannot be read as a date throws, leaving Result at 0.
                            Result = CType(DateDiff(DateInterval.Day, CDate(lvwItem_x.SubItems(mColumn).Text), CDate(lvwItem_y.SubItems(mColumn).Text)), Integer)
                        Else
                            ' DateDiff(y, x) is x minus y in days, so if x is 7 days after y the
                            ' result is 7 and x sorts after y (oldest first).
                            Result = CType(DateDiff(DateInterval.Day, CDate(lvwItem_y.SubItems(mColumn).Text), CDate(lvwItem_x.SubItems(mColumn).Text)), Integer)
                        End If
                    Case 3     'Numeric
                        If m_bAltSort Then
                            ' Both texts are converted to numbers for the subtraction. Only the
                            ' sign of the difference is used, so fractional differences still count.
                            Result = Math.Sign(CDbl(lvwItem_y.SubItems(mColumn).Text) - CDbl(lvwItem_x.SubItems(mColumn).Text))
                        Else
                            Result = Math.Sign(CDbl(lvwItem_x.SubItems(mColumn).Text) - CDbl(lvwItem_y.SubItems(mColumn).Text))
                        End If
                    Case Else   'Text
                        If m_bAltSort Then
                            Result = String.Compare(lvwItem_y.SubItems(mColumn).Text, lvwItem_x.SubItems(mColumn).Text)
                        Else
                            Result = String.Compare(lvwItem_x.SubItems(mColumn).Text, lvwItem_y.SubItems(mColumn).Text)
                        End If
                End Select
            Catch ex As Exception
            End Try

            Return Result
        End Function
    End Class

End Module
