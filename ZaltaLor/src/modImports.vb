''' <summary>
''' Reads a delimited text file chosen on the import form and either checks it or loads its rows as
''' accounts, contacts, products or product prices. ValidateCSVImport only counts columns and lines
''' and reports them. ImportCSVData checks the column count for the chosen target, then turns each
''' later line into one add call on frmMain. Both take the file path, delimiter, target and header
''' flag from frmImportCSV and drive its progress bars as they go. Both return a message string, so
''' errors reach the caller as text.
''' </summary>
Module modImports
    ''' <summary>
    ''' Returns a summary such as "3 Field Columns Found. 4 Row(s) of Data Found." or, if anything
    ''' throws, only the exception message, so the caller cannot tell the two apart by type.
    ''' </summary>
    Public Function ValidateCSVImport() As String
        Dim inti As Integer
        Dim intRowCount As Integer
        Dim intColumnCount As Integer
        Try

            ' The path is used as typed in the form, and a missing or unreadable file throws here
            ' and lands in the Catch.
            Dim sRead As New IO.StreamReader(frmImportCSV.txtFilePath.Text)
            frmImportCSV.pbValidate.Value = 5
            frmImportCSV.pbValidate.Refresh()
            Dim strRowData As String = sRead.ReadLine
            Dim strArray As Object
            Dim strLine As String

            ' Only the first line sets the column count, which is the number of pieces Split
            ' returns: "a,b,c" with a comma delimiter gives UBound 2 and a count of 3. Later lines
            ' are never split here.
            strArray = Split(strRowData, frmImportCSV.cboDelimiter.Text)
            For inti = 0 To UBound(strArray)
                intColumnCount += 1
            Next


            strLine = intColumnCount & " Field Columns Found. "

            frmImportCSV.pbValidate.Value = 15
            frmImportCSV.pbValidate.Refresh()
            ' Every read is counted, including the final one that returns Nothing, so a file of N
            ' lines ends at N: the first line was read above, and the loop reads the other N-1
            ' plus the end. The bar steps by one per line and wraps from 100 to 1, so it shows
            ' activity rather than progress.
            Do
                strRowData = sRead.ReadLine
                intRowCount += 1
                If frmImportCSV.pbValidate.Value = 100 Then
                    frmImportCSV.pbValidate.Value = 1
                    frmImportCSV.pbValidate.Refresh()
                Else
                    frmImportCSV.pbValidate.Value = frmImportCSV.pbValidate.Value + 1
                    frmImportCSV.pbValidate.Refresh()
                End If
            Loop Until strRowData Is Nothing
            frmImportCSV.pbValidate.Value = 90
            frmImportCSV.pbValidate.Refresh()
            ' With a header line the count drops by one, so a 4-line file reports 3 rows with the
            ' box checked and 4 without it.
            If frmImportCSV.chkFirstLineHeader.Checked = True Then
                intRowCount = intRowCount - 1
            End If
            strLine = strLine & intRowCount & " Row(s) of Data Found."

            sRead.Close()
            sRead = Nothing
            frmImportCSV.pbValidate.Value = 100
            frmImportCSV.pbValidate.Refresh()
            Return strLine

        Catch exErr As Exception

            ' The bar is set to full on failure too, so it ends in the same state either way.
            frmImportCSV.pbValidate.Value = 100
            frmImportCSV.pbValidate.Refresh()

            Return exErr.Message
        End Try

    End Function

    ''' <summary>
    ''' Returns "Import Failed for" lines for rows whose add call returned 0, followed by "Data
    ''' Import Completed.". Other returns are a column-count message when the first line has the
    ''' wrong width, or "Import Error - " plus the message if anything throws. A throw stops the run
    ''' at that row, and earlier rows stay added.
    ''' </summary>
    Public Function ImportCSVData() As String
        Dim inti As Integer
        Dim intRowCount As Integer
        Dim intColumnCount As Integer
        Dim intResult As Integer
        Dim strMsg As String = ""

        Try

            Dim sRead As New IO.StreamReader(frmImportCSV.txtFilePath.Text)
            Dim strLastLine As String = ""
            ' The first line is read only to count columns. The import loop starts at the next
            ' line, so this one is never passed to an add call, whether or not the header box is
            ' checked.
            Dim strRowData As String = sRead.ReadLine
            Dim strArray As Object
            Dim rowProduct As Data.DataRow
            Dim dstProducts As Data.DataSet
            Dim intProductID As Integer
            'Account Fields
            Dim strAccountNo As String
            Dim strAccountName As String
            Dim strPrimaryPhone As String
            Dim strStreetAddress As String
            Dim strAltPhone As String
            Dim strPrimaryFax As String
            Dim strEmailAddress As String
            Dim strSalesRep As String
            Dim strWebSite As String
            Dim strBillingCity As String
            Dim strBillingState As String
            Dim strBillingSuburb As String
            Dim strBillingCountry As String
            Dim strBillingAdd1 As String
            Dim strBillingAdd2 As String
            Dim strZipCode As String

            'Contacts Fields
            Dim strContactID As String
            Dim strContactFirst As String
            Dim strJobTitle As String
            Dim strLastName As String
            Dim strPhone As String
            Dim strEmail As String
            Dim strMobile As String
            Dim strWorkFax As String
            Dim strAdd1 As String
            Dim strAdd2 As String
            Dim strCity As String
            'Product Fields
            Dim strProdName As String
            Dim strProdDesc As String
            Dim strSku As String
            Dim strManf As String
            Dim strSupplier As String
            'Product Pricing Fields
            Dim strProductName As String
            Dim strItemName As String
            Dim strUnitPrice As String
            Dim strCurrency As String
            Dim strClientCode As String
            strArray = Split(strRowData, frmImportCSV.cboDelimiter.Text)
            For inti = 0 To UBound(strArray)
                intColumnCount += 1
            Next
            ' The width rule applies to the first line only. A target not listed here passes the
            ' check, and the later Select Cases then do nothing for its lines except advance the
            ' bar.
            Select Case frmImportCSV.cboImportInto.Text
                Case "Accounts"
                    If intColumnCount <> 14 Then
                        strMsg = intColumnCount & " Columns found. Accounts must have 14 Columns."
                    End If
                Case "Contacts"
                    If intColumnCount <> 10 Then
                        strMsg = intColumnCount & " Columns found. Contacts must have 10 Columns."
                    End If
                Case "Products"
                    If intColumnCount <> 5 Then
                        strMsg = intColumnCount & " Columns found. Products must have 5 Columns."
                    End If
                Case "Product Pricing"
                    ' The product list is loaded once, before any rows, and reused to look up
                    ' product ids by name for every pricing row.
                    If intColumnCount = 5 Then
                        dstProducts = frmMain.Products.ListProducts("")
                    Else
                        strMsg = intColumnCount & " Columns found. Product Pricing must have 5 Columns."
                    End If
            End Select
            ' VB string comparison makes any non-empty message greater than the empty string, so a
            ' failed width check returns before any row is read.
            If strMsg > "" Then
                Return strMsg
            End If

            frmImportCSV.pbImport.Value = 10
            frmImportCSV.pbImport.Refresh()

            ' Only a line identical to the one just before it is skipped, and repeats that are not
            ' adjacent are imported again. Because strLastLine starts empty, leading blank lines
            ' are skipped too.
            Do
                strRowData = sRead.ReadLine
                'Skip a line that repeats the previous one
                If strRowData = strLastLine Then
                    'Don't Import Anything
                Else
                    ' VB's = treats Nothing and an empty string as equal, so a blank line after a
                    ' non-blank one ends the import here the same way end of file does.
                    If strRowData = Nothing Then Exit Do
                    strArray = Split(strRowData, frmImportCSV.cboDelimiter.Text)
                    ' Each field is placed by its position in the line. Lines are not re-checked
                    ' against the width of the first line, so a shorter line leaves later fields
                    ' empty and a longer one fills positions past the checked width.
                    For inti = 0 To UBound(strArray)
                        Select Case frmImportCSV.cboImportInto.Text
                            Case "Accounts"
                                If inti = 0 Then strAccountNo = strArray(inti)
                                If inti = 1 Then strAccountName = strArray(inti)
                                If inti = 2 Then strPrimaryPhone = strArray(inti)
                                If inti = 3 Then strSalesRep = strArray(inti)
                                If inti = 4 Then strStreetAddress = strArray(inti)
                                If inti = 5 Then strAltPhone = strArray(inti)
                                If inti = 6 Then strPrimaryFax = strArray(inti)
                                If inti = 7 Then strEmailAddress = strArray(inti)
                                If inti = 8 Then strWebSite = strArray(inti)
                                If inti = 9 Then strBillingAdd2 = strArray(inti)
                                If inti = 10 Then strBillingAdd1 = strArray(inti)
                                If inti = 11 Then strBillingSuburb = strArray(inti)
                                If inti = 12 Then strBillingCity = strArray(inti)
                                If inti = 13 Then strBillingState = strArray(inti)
                                ' Positions 14 and 15 lie past the 14 columns the first line must
                                ' have, so they are filled only from lines that carry extra
                                ' fields.
                                If inti = 14 Then strZipCode = strArray(inti)
                                If inti = 15 Then strBillingCountry = strArray(inti)
                            Case "Contacts"
                                If inti = 0 Then strContactFirst = strArray(inti)
                                If inti = 1 Then strContactID = strArray(inti)
                                If inti = 2 Then strLastName = strArray(inti)
                                If inti = 3 Then strJobTitle = strArray(inti)
                                If inti = 4 Then strPhone = strArray(inti)
                                If inti = 5 Then strWorkFax = strArray(inti)
                                If inti = 6 Then strEmail = strArray(inti)
                                If inti = 7 Then strMobile = strArray(inti)
                                If inti = 8 Then strAdd1 = strArray(inti)
                                If inti = 9 Then strAdd2 = strArray(inti)
                                ' Position 10 likewise lies past the 10 checked columns for
                                ' contacts.
                                If inti = 10 Then strCity = strArray(inti)
                            Case "Products"
                                If inti = 0 Then strProdName = strArray(inti)
                                If inti = 1 Then strProdDesc = strArray(inti)
                                If inti = 2 Then strSku = strArray(inti)
                                If inti = 3 Then strManf = strArray(inti)
                                If inti = 4 Then strSupplier = strArray(inti)
                            Case "Product Pricing"
                                If inti = 0 Then strProductName = strArray(inti)
                                If inti = 1 Then strItemName = strArray(inti)
                                If inti = 2 Then strUnitPrice = strArray(inti)
                                If inti = 3 Then strClientCode = strArray(inti)
                                If inti = 4 Then strCurrency = strArray(inti)

                        End Select

                    Next

                    Select Case frmImportCSV.cboImportInto.Text
                        Case "Accounts"
                            ' The billing state goes through CInt, so it must be numeric. An empty
                            ' or non-numeric value throws, and the Catch ends the whole import at
                            ' this row.
                            intResult = frmMain.Accounts.AddAccount(strAccountNo, _
                                                                    0, _
                                                                    strAccountName, _
                                                                    strPrimaryPhone, _
                                                                    strStreetAddress, _
                                                                    strPrimaryFax, _
                                                                    strEmailAddress, _
                                                                    strWebSite, _
                                                                    strBillingAdd1, _
                                                                    strBillingAdd2, _
                                                                    strBillingSuburb, _
                                                                    strBillingCity, _
                                                                    CInt(strBillingState), _
                                                                    1, _
                                                                    0, _
                                                                    0, _
                                                                    0, _
                                                                    0, _
                                                                    strSalesRep, _
                                                                    strAltPhone, _
                                                                    0, _
                                                                    frmMain.intCurrentUserID, _
                                                                    strZipCode, _
                                                                    strBillingCountry)

                            ' A result of 0 counts as failure, so the row is reported by name and
                            ' the run continues with the next line.
                            If intResult = 0 Then
                                strMsg = strMsg & "Import Failed for " & strAccountName & vbCrLf
                            End If
                        Case "Contacts"
                            intResult = frmMain.Contacts.AddContact(0, _
                                                                    frmMain.intCurrentUserID, _
                                                                    strContactFirst, _
                                                                    strContactID, _
                                                                    strLastName, _
                                                                    strJobTitle, _
                                                                    strWorkFax, _
                                                                    strPhone, _
                                                                    strEmail, _
                                                                    "", _
                                                                    strMobile, _
                                                                    strAdd2, _
                                                                    1, _
                                                                    0, _
                                                                    0, _
                                                                    0, _
                                                                    0, _
                                                                    strAdd1, _
                                                                    0, _
                                                                    frmMain.intCurrentUserID, _
                                                                    strCity, _
                                                                    0)
                            If intResult = 0 Then
                                ' The failure line names the contact by its second and third
                                ' fields.
                                strMsg = strMsg & "Import Failed for " & strContactID & ", " & strLastName & vbCrLf
                            End If
                        Case "Products"
                            intResult = frmMain.Products.AddProduct(strProdName, _
                                                                    strProdDesc, _
                                                                    strSku, _
                                                                    strManf, _
                                                                    strSupplier, _
                                                                    0)
                            If intResult = 0 Then
                                strMsg = strMsg & "Import Failed for " & strProdName & vbCrLf
                            End If
                        Case "Product Pricing"
                            ' Finds the product id by an exact match of the first field against
                            ' the name column and takes the first match. If none matches, the id
                            ' stays 0 from the reset below and the item is added with product id
                            ' 0.
                            For Each rowProduct In dstProducts.Tables("products").Rows
                                If strProductName = rowProduct("name").ToString Then
                                    intProductID = CInt(rowProduct("id"))
                                    Exit For
                                End If
                            Next
                            ' The unit price is passed on as the raw text from the file.
                            intResult = frmMain.Products.AddProductItem(intProductID, _
                                                                        strItemName, _
                                                                        strUnitPrice, _
                                                                        strClientCode, _
                                                                        strCurrency, _
                                                                        0, _
                                                                        1, _
                                                                        frmMain.intCurrentUserID)
                            If intResult = 0 Then
                                strMsg = strMsg & "Import Failed for " & strItemName & vbCrLf
                            End If
                    End Select
                    ' The bar counts processed lines the same way as in the validation pass,
                    ' wrapping from 100 back to 1.
                    intRowCount += 1
                    If frmImportCSV.pbImport.Value = 100 Then
                        frmImportCSV.pbImport.Value = 1
                        frmImportCSV.pbImport.Refresh()
                    Else
                        frmImportCSV.pbImport.Value = frmImportCSV.pbImport.Value + 1
                        frmImportCSV.pbImport.Refresh()
                    End If
                End If
                ' strLastLine is set for every line, skipped or not, so a run of identical lines
                ' imports only the first.
                strLastLine = strRowData
                ' Each value cleared here starts the next line empty, so a shorter line cannot
                ' pass that field along from the line before.
                strAccountNo = ""
                strAccountName = ""
                strPrimaryPhone = ""
                strSalesRep = ""
                strStreetAddress = ""
                strAltPhone = ""
                strPrimaryFax = ""
                strEmailAddress = ""
                strWebSite = ""
                strBillingAdd1 = ""
                strBillingAdd2 = ""
                strBillingSuburb = ""
                strBillingCity = ""
                strBillingState = ""
                strContactFirst = ""
                strContactID = ""
                strLastName = ""
                strJobTitle = ""
                strWorkFax = ""
                strPhone = ""
                strEmail = ""
                strMobile = ""
                strAdd1 = ""
                strAdd2 = ""
                strProdName = ""
                strProdDesc = ""
                strSku = ""
                strManf = ""
                strSupplier = ""
                strProductName = ""
                intProductID = 0
                strItemName = ""
                strUnitPrice = ""
                strClientCode = ""
                strCurrency = ""

            Loop Until strRowData Is Nothing
            If frmImportCSV.chkFirstLineHeader.Checked = True Then
                intRowCount = intRowCount - 1
            End If
            strMsg = strMsg & vbCrLf & "Data Import Completed."

            sRead.Close()
            sRead = Nothing
            dstProducts = Nothing
            ' The bar is set to full only on this path, and the Catch returns without touching it.
            frmImportCSV.pbImport.Value = 100
            frmImportCSV.pbImport.Refresh()
            Return strMsg

        Catch exErr As Exception

            Return "Import Error - " & exErr.Message
        End Try

    End Function
End Module
