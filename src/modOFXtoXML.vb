' Converts a bank or credit card download in the SGML-style OFX layout into well-formed XML, shows
' its account details and transactions on frmOFXImport, and pairs each transaction with an
' AccountRegister row from the database. fcnProcessTransactionFile runs first: it rewrites the
' source without blank lines, converts it, and for a file held on a single line splits it into one
' tag per line and converts again, returning the path of the XML it wrote. subReadXMLTransactions
' then takes that path, fills the labels before the grids, asks subGetSyreTecRecords to find
' matches, and deletes the XML at the end. The helpers share VB file numbers 1 and 2 and the
' fields strInputLine, strXMLOutputFile and bAllOnOneLine, so the conversion steps must run one at
' a time in this order.
Imports System.Data.OleDb
Imports System.Xml


''' <summary>
''' Every member is module-level and reaches frmOFXImport, frmSelectAccount and their controls
''' through the forms' default instances, so all calls act on the one open import form.
''' </summary>
Module modOFXtoXML

#Region "Module Variables"
    ''' <summary>
    ''' Set by subOFXtoXML when the &lt;OFX&gt; line carries more text after the tag;
    ''' fcnProcessTransactionFile reads it right after the conversion to decide whether the one-line
    ''' split is needed.
    ''' </summary>
    Dim bAllOnOneLine As Boolean
    ''' <summary>
    ''' strInputLine holds the last line read by whichever helper ran last; when subOFXtoXML stops
    ''' at a one-line file it still holds that whole trimmed line, which is then passed on for
    ''' splitting. strXMLOutputFile is the result path, or the text Bad File when no &lt;OFX&gt;
    ''' line was found.
    ''' </summary>
    Dim strInputLine As String, strXMLOutputFile As String
    ''' <summary>
    ''' Read by subUpdateAcctWithOFXAcctNumber as the GUID of the Accounts row to update; nothing in
    ''' this module assigns it, so it must be set before the account dialog returns OK.
    ''' </summary>
    Public lngOFXAcctGUID As Long

#End Region

    ''' <summary>
    ''' Returns the path of the converted XML, a .tmp copy for input that is already XML, or Bad
    ''' File. When the first conversion stops at a one-line file it leaves strXMLOutputFile
    ''' unchanged, and the value returned is the one set by the second conversion inside the
    ''' one-line split routine.
    ''' </summary>
    Public Function fcnProcessTransactionFile(ByVal strTransFile As String) As String

        ' Both grids are emptied together because later steps pair their rows by index.
        frmOFXImport.grdFromSyreTec.Rows.Clear()
        frmOFXImport.grdFromTransactionFile.Rows.Clear()

        ' The file-side labels are blanked before conversion, so a file that fails to convert does
        ' not show the previous file's details.
        frmOFXImport.lblAcctBalance.Text = ""
        frmOFXImport.lblAcctNumber.Text = ""
        frmOFXImport.lblAcctType.Text = ""
        frmOFXImport.lblAvailableCredit.Text = ""
        frmOFXImport.lblCompanyName.Text = ""
        frmOFXImport.lblTransEndDate.Text = ""
        frmOFXImport.lblTransFileCreateDate.Text = ""
        frmOFXImport.lblTransStartDate.Text = ""

        'Process each file using modOFXtoXML
        Call subTrimWhiteSpaces(strTransFile)
        ' The source has just been rewritten in place without blank lines or edge spaces. The trim
        ' step's .tmp file was moved back over the source, which leaves the .tmp name free for the
        ' XML-copy branch of this conversion.
        Call subOFXtoXML(strTransFile)
        'Updates XML file so that it can be viewed within a tree
        If bAllOnOneLine = True Then Call subFixAllOnOneLine(strInputLine, strTransFile)
        ' For input with the <OFX> tag alone on its line this is the input path with its last
        ' three characters replaced by xml, so bank.ofx gives bank.xml; after the one-line split
        ' it is bank1.xml.
        Return strXMLOutputFile

    End Function

    ''' <summary>
    ''' Detection runs in order: the .xml extension check, which is case-sensitive, then a full XML
    ''' load. OFX in SGML form normally fails that load, and the exception is swallowed so the
    ''' line-based conversion runs. A failing .tmp copy inside the Try is swallowed the same way and
    ''' also falls through to the line-based conversion.
    ''' </summary>
    Public Sub subOFXtoXML(ByVal strInputFile As String)
        'Subroutine to convert OFX file (SGML variant) to XML file for importing into Zalledor 3.5
        'The usefulness of SGML is that an opening tag may be new and a closing tag may not match
        'This code will cloase the tln.  (ie., <CURDEF>USD...<TRNTYPE>AMT...</DTASOF>)
        'The tags will be on the same or different lines - doesn't matter
        'Basically, the code will tell if it is on it own line, or not
        'Also, if the file is already an XML file, the code will detect it and simply copy the file
        'And if they try to "import" a Word or Excel or text file, the code will detect this and stop it

        Dim bXMLFile As Boolean
        Dim intXStart, intXEnd As Integer
        Dim strXEndTag As String, strXStartTag As String, strXData As String
        ' The second call made from the one-line split must start from False, or
        ' fcnProcessTransactionFile would see the first call's True.
        bAllOnOneLine = False 'Reset On Every Call

        If strInputFile.EndsWith(".xml") = True Then
            ' CopyFile without an overwrite argument throws when the .tmp file already exists; on
            ' this branch the exception is not caught and goes back to the caller.
            My.Computer.FileSystem.CopyFile(strInputFile, strInputFile & ".tmp")
            strXMLOutputFile = strInputFile & ".tmp"
            Exit Sub
        Else
            Try
                Dim xmlTest As New XmlDocument
                ' Load reads the whole file; SGML OFX with header lines or unclosed tags throws
                ' here, which is the expected route for such a download.
                xmlTest.Load(strInputFile)
                If xmlTest.HasChildNodes Then
                    My.Computer.FileSystem.CopyFile(strInputFile, strInputFile & ".tmp")
                    strXMLOutputFile = strInputFile & ".tmp"
                    Exit Sub
                End If
            Catch ex As Exception
            End Try
        End If

        bXMLFile = False 'Is the input file an XML file?

        ' File number 1 must be free here; subTrimWhiteSpaces closes it on both its normal and its
        ' error path before this runs.
        FileOpen(1, strInputFile, OpenMode.Input)
        ' Header lines before the "<OFX>" line are read and skipped. Only a line starting with
        ' "<OFX>" ends this search; an empty file has no line to read.
        Do Until bXMLFile = True Or EOF(1)
            Call subShowBusy()

            strInputLine = LineInput(1).Trim
            ' A line shorter than "<OFX>" cannot start with it.
            If strInputLine.Length > 4 Then
                ' UCase makes the match case-insensitive, so <ofx> is accepted too. Only the first
                ' five characters are compared, so a line such as <OFX><SIGNONMSGSRSV1> also
                ' matches.
                If UCase(strInputLine.Substring(0, 5)) = "<OFX>" Then
                    ' Anything after <OFX> on the same line means the whole document sits on one
                    ' line. The line stays in strInputLine and the conversion stops early, leaving
                    ' the split to the caller; strXMLOutputFile is not set on this path.
                    If strInputLine.Trim.Length > 5 Then
                        bAllOnOneLine = True
                        FileClose(1)
                        Exit Sub
                    Else
                        bXMLFile = True
                    End If
                End If
            End If
        Loop

        If bXMLFile = True Then 'Found it - now convert the file
            ' Three characters are dropped, so the input is expected to end in a three-letter
            ' extension: data.ofx becomes data.xml, and data.qfx becomes data.xml as well.
            strXMLOutputFile = strInputFile.Substring(0, strInputFile.Length - 3) & "xml"
            FileOpen(2, strXMLOutputFile, OpenMode.Output, OpenAccess.Write)
            ' The found line is written first because the loop below starts from the line after
            ' it; header lines before it are never copied, so the output begins at the root
            ' element.
            PrintLine(2, strInputLine.Trim) 'This should be the <OFX> String

            ' Lines that do not start with '<', such as text continued on a line of its own, are
            ' not written to the output.
            Do Until EOF(1) 'We're good - copy all lines and then close
                Call subShowBusy()
                strInputLine = LineInput(1)
                strInputLine = strInputLine.Trim

                If strInputLine.Length > 0 Then
                    If strInputLine.Substring(0, 1) = "<" Then 'This is a tag
                        'This is tricky.  Assume that the tln SGML files don't put children nodes on the same line 
                        'Find the next start bracket '<'.  If that is less than the next '>', then put the new line
                        'and leave the previous tag as is.  This should be good for all data collection and previous element
                        'should have a value.  i.e., <TAG>3.29</TAG>.  If starting bracket is before '>', first check if
                        'ending tag is already there. If it is, then leave it alone.  Otherwise insert ending tag and add next
                        'line
                        If strInputLine.EndsWith(">") = True Then
                            ' InStr is 1-based, so intXStart is the position of the first '>' and
                            ' the tag name is the run of characters between the leading '<' and
                            ' that position.
                            intXStart = InStr(strInputLine, ">", CompareMethod.Text)
                            If intXStart > 0 Then
                                'This seems to be a collection of nodes in SGML with no end tags.
                                'What is need, is to put the end tag on the same line as its start tag
                                strXEndTag = "</" & strInputLine.Substring(1, intXStart - 2) & ">"
                                ' Worked example: <TRNAMT>-5.00</STMTTRN> gives intXStart 8,
                                ' expected end tag </TRNAMT> and intXEnd 14; the trailing
                                ' </STMTTRN> differs, so the line becomes <TRNAMT>-5.00</TRNAMT>
                                ' followed by a new line holding </STMTTRN>.
                                intXEnd = InStr(strInputLine, "</", CompareMethod.Text)

                                ' intXEnd of 1 means the line is only a closing tag, such as
                                ' </STMTTRN>, and 0 means an opening tag with no close, such as
                                ' <BANKTRANLIST>; both are written unchanged. A line like
                                ' <CODE>0</CODE> already closes its own tag and is left alone as
                                ' well.
                                If intXEnd > 1 Then
                                    strXStartTag = strInputLine.Substring(intXEnd - 1)
                                    If strXStartTag <> strXEndTag Then
                                        ' vbCrLf inside the written text puts the foreign closing
                                        ' tag on its own output line.
                                        strInputLine = strInputLine.Substring(0, intXEnd - 1) & strXEndTag & vbCrLf & strXStartTag
                                    End If
                                End If

                            End If
                            PrintLine(2, strInputLine)
                        Else
                            'This code handles the case where the end tag data value gets wrapped to the next line
                            intXStart = InStr(strInputLine, ">", CompareMethod.Text)
                            If intXStart > 0 Then
                                ' Example: <NAME>CORNER MARKET becomes <NAME>CORNER MARKET</NAME>.
                                ' Group-opening tags never reach this branch, since they end in
                                ' '>'.
                                strInputLine = strInputLine & "</" & strInputLine.Substring(1, intXStart - 2) & ">"
                                PrintLine(2, strInputLine)
                            End If
                        End If
                    End If
                End If
            Loop

        Else
            ' The caller receives this text as the path; no XML file is written and file number 2
            ' is not opened on this path.
            strXMLOutputFile = "Bad File"
            MsgBox("Unable to convert file!")
        End If

        ' Reached by the full conversion and the Bad File path; the one-line path closed file 1
        ' itself before leaving.
        FileClose(1)
        FileClose(2)


    End Sub


    ''' <summary>
    ''' The strInputLine parameter hides the module field of the same name, so this works on the
    ''' value passed in, the whole trimmed &lt;OFX&gt; line. Only that one line is split; lines that
    ''' followed it in the source are not written to the new file.
    ''' </summary>
    Public Sub subFixAllOnOneLine(ByVal strInputLine As String, ByVal strInputFile As String)

        Dim strNodes() As String, strTempFile As String
        Dim intNodeLength As Integer
        ' Splitting on '<' removes every '<', so each piece gets it back when written. Example:
        ' <OFX><CODE>0</CODE> splits into an empty piece, OFX>, CODE>0 and /CODE>, written as
        ' <OFX>, <CODE>0 and </CODE> on three lines; the empty piece is skipped.
        strNodes = strInputLine.Split("<")

        ' Four characters are removed, so bank.ofx gives bank1.ofx, and the later conversion names
        ' its output bank1.xml. The split file stays on disk afterwards.
        strTempFile = strInputFile.Substring(0, strInputFile.Length - 4) & "1.ofx"
        FileOpen(2, strTempFile, OpenMode.Output, OpenAccess.Write)

        For intNodeLength = 0 To strNodes.Length - 1
            Call subShowBusy()
            ' DoEvents lets the form repaint the progress bar while a long line is split.
            Application.DoEvents()
            If strNodes(intNodeLength).Length > 0 Then PrintLine(2, "<" & strNodes(intNodeLength))
        Next
        FileClose(2)

        strTempFile = strInputFile.Substring(0, strInputFile.Length - 4) & "1.ofx"
        Application.DoEvents()

        ' The split file's first line is exactly <OFX>, so this second conversion takes the full
        ' line-by-line path and sets strXMLOutputFile. Its XML load attempt fails first on the
        ' SGML content, as it did for the original.
        Call subOFXtoXML(strTempFile)
    End Sub


    ''' <summary>
    ''' Expects a path produced by fcnProcessTransactionFile. The file is deleted in Finally whether
    ''' or not reading succeeds, so a path can be read only once. Sections are checked in the order
    ''' bank, investment, credit card, and each one present runs.
    ''' </summary>
    Public Sub subReadXMLTransactions(ByVal strXMLFile As String)
        'This code handles reading the transactions in the XML file and displaying them in the grid
        'This also handles the SyreTec records
        'OK - know what type of data we have - understand the problem here.  So just read transactions 1st from the file and not
        'all the bank info

        Dim xmlTransDoc As New XmlDocument
        Dim xmlNodeList As XmlNodeList

        Try
            ' Cleared again here, including the database-side account labels that
            ' fcnProcessTransactionFile leaves alone, so nothing from the previous file can be
            ' mistaken for this one.
            frmOFXImport.lblAcctBalance.ResetText()
            frmOFXImport.lblAcctNumber.ResetText()
            frmOFXImport.lblAcctType.ResetText()
            frmOFXImport.lblAvailableCredit.ResetText()
            frmOFXImport.lblCompanyName.ResetText()
            frmOFXImport.lblTransEndDate.ResetText()
            frmOFXImport.lblTransFileCreateDate.ResetText()
            frmOFXImport.lblTransStartDate.ResetText()
            frmOFXImport.lblZalledorAcctName.ResetText()
            frmOFXImport.lblZalledorAcctNumber.ResetText()
            frmOFXImport.lblZalledorAcctType.ResetText()
            frmOFXImport.lblZalledorCompanyName.ResetText()
            ' Setting RowCount to 0 empties the file grid; the register grid is cleared only in
            ' fcnProcessTransactionFile.
            frmOFXImport.grdFromTransactionFile.RowCount = 0

            xmlTransDoc.Load(strXMLFile)
            ' The paths start at the document node and are case-sensitive, so the root element
            ' must be exactly OFX.
            xmlNodeList = xmlTransDoc.SelectNodes("OFX/BANKMSGSRSV1")
            If xmlNodeList.Count > 0 Then 'This is a bank file
                ' This must run before the transaction nodes are read. subGetSyreTecRecords
                ' takes its search dates from lblTransStartDate and lblTransEndDate and its
                ' account from lblAcctNumber, and subReadBankInfo fills those labels.
                Call subReadBankInfo(xmlTransDoc)
                Application.DoEvents()
                Call subReadXMLBankNodes(xmlTransDoc)


                frmOFXImport.txtStatus.Text = "File processing complete!"
            End If

            'Check if it is an investment transaction
            xmlNodeList = xmlTransDoc.SelectNodes("OFX/INVSTMTMSGSRSV1")
            ' Exit Sub still runs the Finally block, so the XML file is deleted and the progress
            ' bar reset on this path too.
            If xmlNodeList.Count > 0 Then
                frmOFXImport.progressBusy.Value = 0
                MsgBox("Unable to process Investment files at this time.", , "Process Investment File")
                frmOFXImport.txtStatus.Text = "File processing halted!"
                Exit Sub
            End If

            'Check if this is a credit card file
            xmlNodeList = xmlTransDoc.SelectNodes("OFX/CREDITCARDMSGSRSV1")
            If xmlNodeList.Count > 0 Then
                Call subReadCCInfo(xmlTransDoc)
                Application.DoEvents()
                Call subReadXMLCCNodes(xmlTransDoc)
                frmOFXImport.txtStatus.Text = "File processing complete!"
            End If

        Catch ex As Exception
            ' Load errors for a Bad File path or malformed XML land here; the Finally block then
            ' deletes the file if it exists.
            MsgBox("Error occurred: " & ex.Message)
        Finally
            'Remove the converted XML File
            If My.Computer.FileSystem.FileExists(strXMLFile) = True Then My.Computer.FileSystem.DeleteFile(strXMLFile)
            frmOFXImport.progressBusy.Value = 0
        End Try


    End Sub

    ''' <summary>
    ''' Each STMTTRN adds one row to both grids; matching runs once, after all rows exist, because
    ''' subGetSyreTecRecords walks the whole file grid.
    ''' </summary>
    Public Sub subReadXMLBankNodes(ByVal xmlBankDoc As XmlDocument)
        'So, there are 1 or more STMTTRNS in a OFX file - how do I read them?
        Dim xmlTransList As XmlNodeList, xmlTransNode As XmlNode
        xmlTransList = xmlBankDoc.SelectNodes("OFX/BANKMSGSRSV1/STMTTRNRS/STMTRS/BANKTRANLIST/STMTTRN")
        Try

            For Each xmlTransNode In xmlTransList
                Call subProcessBankAndCCNode(xmlTransNode)
            Next

            ' A node that fails inside subProcessBankAndCCNode shows its own message and returns
            ' normally, so this loop continues and matching still runs.
            Call subGetSyreTecRecords()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Only BUY and SELL entries under BUYOTHER and SELLOTHER are walked, and the node paths are
    ''' case-sensitive.
    ''' </summary>
    Public Sub subReadXMLInvestNodes(ByVal xmlInvestDoc As XmlDocument)
        'This code is similar to the code above.  The only thing is the certain transactions, like BUY, SELL, and some others
        'have a totally different format
        'Grab all the BUY and SELL nodes
        Dim xmlInvestList As XmlNodeList
        Dim strInvestTrans As String = ""

        xmlInvestList = xmlInvestDoc.SelectNodes("OFX/INVSTMTMSGSRSV1/INVSTMTTRNRS/INVSTMTRS/INVTRANLIST/BUYOTHER/INVBUY")
        Call subProcessInvestNodes(xmlInvestList, "Buy")

        xmlInvestList = xmlInvestDoc.SelectNodes("OFX/INVSTMTMSGSRSV1/INVSTMTTRNRS/INVSTMTRS/INVTRANLIST/SELLOTHER/INVSELL")
        Call subProcessInvestNodes(xmlInvestList, "Sell")


    End Sub

    ''' <summary>
    ''' Builds a text block of Key=value lines for each node in xmlInvestNodes, starting from a new
    ''' line and strBuySell, and resets it after each node. Children other than INVTRAN, SECID,
    ''' UNITS, UNITPRICE and TOTAL are skipped.
    ''' </summary>
    Public Sub subProcessInvestNodes(ByVal xmlInvestNodes As XmlNodeList, ByVal strBuySell As String)

        Dim strInvestTrans As String = vbCrLf & strBuySell

        Try

            Dim xmlNode As XmlNode, xmlSecid As XmlNode, xmlCurrency As XmlNode, xmlInvtran As XmlNode
            Dim dtTrade, mTrade, yTrade As String
            Dim strXNode As String

            ' For Each over an XmlNode walks its direct children, so only one level below each BUY
            ' or SELL entry is read here.
            For Each xmlNode In xmlInvestNodes 'Go through the list until you get to the end
                For Each xmlInvtran In xmlNode
                    Call subShowBusy()
                    Select Case UCase(xmlInvtran.LocalName)
                        Case "INVTRAN"
                            For Each xmlSecid In xmlInvtran
                                Select Case UCase(xmlSecid.LocalName)
                                    Case "MEMO"
                                        strInvestTrans &= vbCrLf & "Description=" & xmlSecid.InnerText.Trim
                                    Case "DTTRADE"
                                        ' Dates are read by position: characters 0 to 3 are the
                                        ' year, 4 and 5 the month and 6 and 7 the day, giving
                                        ' MM/dd/yyyy; anything after the eighth character, such as
                                        ' a time part, is dropped. Text shorter than eight
                                        ' characters makes Substring throw and ends the whole list
                                        ' through the Catch.
                                        yTrade = xmlSecid.InnerText.Trim.Substring(0, 4)
                                        mTrade = xmlSecid.InnerText.Trim.Substring(4, 2)
                                        dtTrade = xmlSecid.InnerText.Trim.Substring(6, 2)
                                        strInvestTrans &= vbCrLf & "TransDate=" & mTrade & "/" & dtTrade & "/" & yTrade
                                    Case "FITID"
                                        strInvestTrans &= vbCrLf & "Financial ID=" & xmlSecid.InnerText.Trim
                                End Select
                            Next
                        Case "SECID"
                            For Each xmlCurrency In xmlInvtran
                                Select Case UCase(xmlCurrency.LocalName)
                                    Case "UNIQUEID"
                                        strInvestTrans &= vbCrLf & "Unique ID=" & xmlCurrency.InnerText.Trim
                                    Case "UNIQUEIDTYPE"
                                        strInvestTrans &= vbCrLf & "UniqueID Type=" & xmlCurrency.InnerText.Trim

                                End Select
                            Next
                        Case "UNITS"
                            strInvestTrans &= vbCrLf & "Units=" & xmlInvtran.InnerText.Trim
                        Case "UNITPRICE"
                            strInvestTrans &= vbCrLf & "Unit Price=" & xmlInvtran.InnerText.Trim
                        Case "TOTAL"
                            strInvestTrans &= vbCrLf & "Total=" & xmlInvtran.InnerText.Trim
                    End Select
                Next
                ' Reset to the header line so the next node's block starts fresh.
                strInvestTrans = vbCrLf & strBuySell
            Next
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Fills the file-side labels from four fixed paths: bank name, account number and type, ledger
    ''' balance with its as-of date, and the statement start and end dates. The date labels are
    ''' later parsed by subGetSyreTecRecords with the invariant culture, so they must stay in
    ''' MM/dd/yyyy form. One Try covers all four sections, so an error in one leaves every later
    ''' label blank.
    ''' </summary>
    Public Sub subReadBankInfo(ByVal xmlBankDoc As XmlDocument)
        Try
            Dim xmlBankList As XmlNodeList, xmlNode As XmlNode
            Dim xmlBankNode As XmlNode, xmlBankFileTo As XmlNode, xmlBankFileFrom As XmlNode, xmlBankLedgerBal As XmlNode, xmlAcctDetail As XmlNode
            Dim dtAsOf, mAsOf, yAsOf As String
            Dim dtStart, mStart, yStart As String, dtEnd, mEnd, yEnd As String
            xmlBankList = xmlBankDoc.SelectNodes("OFX/SIGNONMSGSRSV1/SONRS/FI")
            For Each xmlNode In xmlBankList
                ' If several ORG children exist, the last one read sets the label.
                For Each xmlBankNode In xmlNode
                    Call subShowBusy()
                    Select Case UCase(xmlBankNode.LocalName)
                        Case "ORG"
                            frmOFXImport.lblCompanyName.Text = xmlBankNode.InnerText.Trim
                    End Select
                Next
            Next

            xmlBankList = xmlBankDoc.SelectNodes("OFX/BANKMSGSRSV1/STMTTRNRS/STMTRS/BANKACCTFROM")
            For Each xmlNode In xmlBankList
                For Each xmlBankFileFrom In xmlNode
                    Call subShowBusy()
                    Select Case UCase(xmlBankFileFrom.LocalName)
                        Case "ACCTID"
                            frmOFXImport.lblAcctNumber.Text = xmlBankFileFrom.InnerText.Trim
                        Case "ACCTTYPE"
                            frmOFXImport.lblAcctType.Text = xmlBankFileFrom.InnerText.Trim

                    End Select

                Next
            Next

            xmlBankList = xmlBankDoc.SelectNodes("OFX/BANKMSGSRSV1/STMTTRNRS/STMTRS/LEDGERBAL")
            For Each xmlNode In xmlBankList
                For Each xmlBankLedgerBal In xmlNode
                    Call subShowBusy()
                    Select Case UCase(xmlBankLedgerBal.LocalName)
                        Case "BALAMT"
                            ' FormatCurrency follows the current culture, so 1250.5 shows in the
                            ' regional currency form with the regional decimals; text that cannot
                            ' be read as a number throws.
                            frmOFXImport.lblAcctBalance.Text = FormatCurrency(xmlBankLedgerBal.InnerText.Trim)
                        Case "DTASOF"
                            ' Same positional date reading as described for DTTRADE.
                            yAsOf = xmlBankLedgerBal.InnerText.Trim.Substring(0, 4)
                            mAsOf = xmlBankLedgerBal.InnerText.Trim.Substring(4, 2)
                            dtAsOf = xmlBankLedgerBal.InnerText.Trim.Substring(6, 2)
                            frmOFXImport.lblTransFileCreateDate.Text = mAsOf & "/" & dtAsOf & "/" & yAsOf

                    End Select
                Next
            Next

            xmlBankList = xmlBankDoc.SelectNodes("OFX/BANKMSGSRSV1/STMTTRNRS/STMTRS/BANKTRANLIST")
            For Each xmlNode In xmlBankList
                For Each xmlAcctDetail In xmlNode
                    Call subShowBusy()
                    Select Case UCase(xmlAcctDetail.LocalName)
                        ' DTSTART and DTEND are direct children of BANKTRANLIST alongside its
                        ' STMTTRN children, which this Select skips.
                        Case "DTSTART"
                            yStart = xmlAcctDetail.InnerText.Trim.Substring(0, 4)
                            mStart = xmlAcctDetail.InnerText.Trim.Substring(4, 2)
                            dtStart = xmlAcctDetail.InnerText.Trim.Substring(6, 2)
                            frmOFXImport.lblTransStartDate.Text = mStart & "/" & dtStart & "/" & yStart
                        Case "DTEND"
                            yEnd = xmlAcctDetail.InnerText.Trim.Substring(0, 4)
                            mEnd = xmlAcctDetail.InnerText.Trim.Substring(4, 2)
                            dtEnd = xmlAcctDetail.InnerText.Trim.Substring(6, 2)
                            frmOFXImport.lblTransEndDate.Text = mEnd & "/" & dtEnd & "/" & yEnd
                    End Select
                Next
            Next


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors subReadBankInfo for the investment layout, taking the file date from DTSERVER in the
    ''' sign-on response and showing the broker id as the account type.
    ''' </summary>
    Sub subReadInvestInfo(ByVal xmlInvestDoc As XmlDocument)
        Dim strInvestTrans As String = ""

        Try

            Dim xmlInvestList As XmlNodeList, xmlNode As XmlNode
            Dim xmlInvestNode As XmlNode, xmlInvestAcct As XmlNode, xmlTransDetail As XmlNode
            Dim dtTrade, mTrade, yTrade As String, dtAsOf, mAsOf, yAsOf As String
            Dim dtStart, mStart, yStart As String, dtEnd, mEnd, yEnd As String
            xmlInvestList = xmlInvestDoc.SelectNodes("OFX/SIGNONMSGSRSV1/SONRS")
            For Each xmlNode In xmlInvestList
                For Each xmlInvestNode In xmlNode
                    Call subShowBusy()
                    ' This Select compares LocalName without UCase, so only upper-case FI and
                    ' DTSERVER match, unlike the other lookups in this module.
                    Select Case xmlInvestNode.LocalName
                        Case "FI"
                            For Each xmlInvestAcct In xmlInvestNode
                                Select Case UCase(xmlInvestAcct.LocalName)
                                    Case "ORG"
                                        frmOFXImport.lblCompanyName.Text = xmlInvestAcct.InnerText.Trim
                                End Select
                            Next
                        Case "DTSERVER"
                            yAsOf = xmlInvestNode.InnerText.Trim.Substring(0, 4)
                            mAsOf = xmlInvestNode.InnerText.Trim.Substring(4, 2)
                            dtAsOf = xmlInvestNode.InnerText.Trim.Substring(6, 2)
                            frmOFXImport.lblTransFileCreateDate.Text = mAsOf & "/" & dtAsOf & "/" & yAsOf

                    End Select
                Next
            Next

            xmlInvestList = xmlInvestDoc.SelectNodes("OFX/INVSTMTMSGSRSV1/INVSTMTTRNRS/INVSTMTRS/INVACCTFROM")
            For Each xmlNode In xmlInvestList
                For Each xmlInvestAcct In xmlNode
                    Call subShowBusy()
                    Select Case UCase(xmlInvestAcct.LocalName)
                        Case "ACCTID"
                            frmOFXImport.lblAcctNumber.Text = xmlInvestAcct.InnerText.Trim
                        Case "BROKERID"
                            frmOFXImport.lblAcctType.Text = xmlInvestAcct.InnerText.Trim
                    End Select
                Next
            Next

            xmlInvestList = xmlInvestDoc.SelectNodes("OFX/INVSTMTMSGSRSV1/INVSTMTTRNRS/INVSTMTRS/INVTRANLIST")
            For Each xmlNode In xmlInvestList
                For Each xmlTransDetail In xmlNode
                    Call subShowBusy()
                    Select Case UCase(xmlTransDetail.LocalName)
                        Case "DTSTART"
                            yStart = xmlTransDetail.InnerText.Trim.Substring(0, 4)
                            mStart = xmlTransDetail.InnerText.Trim.Substring(4, 2)
                            dtStart = xmlTransDetail.InnerText.Trim.Substring(6, 2)
                            frmOFXImport.lblTransStartDate.Text = mStart & "/" & dtStart & "/" & yStart
                        Case "DTEND"
                            yEnd = xmlTransDetail.InnerText.Trim.Substring(0, 4)
                            mEnd = xmlTransDetail.InnerText.Trim.Substring(4, 2)
                            dtEnd = xmlTransDetail.InnerText.Trim.Substring(6, 2)
                            frmOFXImport.lblTransEndDate.Text = mEnd & "/" & dtEnd & "/" & yEnd
                    End Select
                Next
            Next


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Credit card counterpart of subReadBankInfo. Balances here are shown as raw text without
    ''' FormatCurrency, and the AVAILBAL amount feeds the available credit label.
    ''' </summary>
    Public Sub subReadCCInfo(ByVal xmlCCDoc As XmlDocument)
        Dim strInvestTrans As String = ""

        Try

            Dim xmlCCList As XmlNodeList, xmlNode As XmlNode
            Dim xmlCCNode As XmlNode, xmlCCAcct As XmlNode, xmlAvailBal As XmlNode
            Dim xmlLedgerBal As XmlNode, xmlTransList As XmlNode, xmlTransDetail As XmlNode
            Dim dtTrade, mTrade, yTrade As String, dtAsOf, mAsOf, yAsOf As String
            Dim dtStart, mStart, yStart As String, dtEnd, mEnd, yEnd As String
            xmlCCList = xmlCCDoc.SelectNodes("OFX/SIGNONMSGSRSV1/SONRS/FI")
            For Each xmlNode In xmlCCList
                For Each xmlCCNode In xmlNode
                    Call subShowBusy()
                    Select Case UCase(xmlCCNode.LocalName)
                        Case "ORG"
                            frmOFXImport.lblCompanyName.Text = xmlCCNode.InnerText.Trim
                    End Select
                Next
            Next

            xmlCCList = xmlCCDoc.SelectNodes("OFX/CREDITCARDMSGSRSV1/CCSTMTTRNRS/CCSTMTRS/CCACCTFROM")
            For Each xmlNode In xmlCCList
                For Each xmlCCAcct In xmlNode
                    Call subShowBusy()
                    Select Case UCase(xmlCCAcct.LocalName)
                        Case "ACCTID"
                            frmOFXImport.lblAcctNumber.Text = xmlCCAcct.InnerText.Trim
                    End Select
                Next
            Next

            ' One pass over the children of CCSTMTRS branches on LEDGERBAL and AVAILBAL, so both
            ' balances come from the same walk.
            xmlCCList = xmlCCDoc.SelectNodes("OFX/CREDITCARDMSGSRSV1/CCSTMTTRNRS/CCSTMTRS")
            For Each xmlNode In xmlCCList
                For Each xmlLedgerBal In xmlNode
                    Select Case UCase(xmlLedgerBal.LocalName)
                        Case "LEDGERBAL"
                            For Each xmlCCNode In xmlLedgerBal
                                Call subShowBusy()
                                Select Case UCase(xmlCCNode.LocalName)
                                    Case "BALAMT"
                                        frmOFXImport.lblAcctBalance.Text = xmlCCNode.InnerText.Trim
                                    Case "DTASOF"
                                        yAsOf = xmlCCNode.InnerText.Trim.Substring(0, 4)
                                        mAsOf = xmlCCNode.InnerText.Trim.Substring(4, 2)
                                        dtAsOf = xmlCCNode.InnerText.Trim.Substring(6, 2)
                                        frmOFXImport.lblTransFileCreateDate.Text = mAsOf & "/" & dtAsOf & "/" & yAsOf
                                End Select
                            Next

                        Case "AVAILBAL"
                            For Each xmlAvailBal In xmlLedgerBal
                                Call subShowBusy()
                                Select Case UCase(xmlAvailBal.LocalName)
                                    Case "BALAMT"
                                        frmOFXImport.lblAvailableCredit.Text = xmlAvailBal.InnerText.Trim
                                End Select
                            Next

                    End Select

                Next
            Next

            ' The credit card statement keeps the BANKTRANLIST element name under CCSTMTRS, so the
            ' same DTSTART and DTEND reading applies.
            xmlCCList = xmlCCDoc.SelectNodes("OFX/CREDITCARDMSGSRSV1/CCSTMTTRNRS/CCSTMTRS/BANKTRANLIST")
            For Each xmlNode In xmlCCList
                For Each xmlTransDetail In xmlNode
                    Call subShowBusy()
                    Select Case UCase(xmlTransDetail.LocalName)

                        Case "DTSTART"
                            yStart = xmlTransDetail.InnerText.Trim.Substring(0, 4)
                            mStart = xmlTransDetail.InnerText.Trim.Substring(4, 2)
                            dtStart = xmlTransDetail.InnerText.Trim.Substring(6, 2)
                            frmOFXImport.lblTransStartDate.Text = mStart & "/" & dtStart & "/" & yStart
                        Case "DTEND"
                            yEnd = xmlTransDetail.InnerText.Trim.Substring(0, 4)
                            mEnd = xmlTransDetail.InnerText.Trim.Substring(4, 2)
                            dtEnd = xmlTransDetail.InnerText.Trim.Substring(6, 2)
                            frmOFXImport.lblTransEndDate.Text = mEnd & "/" & dtEnd & "/" & yEnd
                    End Select
                Next
            Next


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as subReadXMLBankNodes on the credit card path; the progress bar is also reset
    ''' after matching.
    ''' </summary>
    Public Sub subReadXMLCCNodes(ByVal xmlCCDoc As XmlDocument)
        'Process this information in the grid

        Dim xmlCCList As XmlNodeList, xmlNode As XmlNode
        xmlCCList = xmlCCDoc.SelectNodes("OFX/CREDITCARDMSGSRSV1/CCSTMTTRNRS/CCSTMTRS/BANKTRANLIST/STMTTRN")
        Try
            For Each xmlNode In xmlCCList
                Call subProcessBankAndCCNode(xmlNode)
            Next

            Call subGetSyreTecRecords()
            frmOFXImport.progressBusy.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one row to each grid and fills only the file row from the STMTTRN children; the
    ''' register row stays empty until subGetSyreTecRecords fills it. Defaults are written first, so
    ''' a transaction without TRNTYPE or CHECKNUM keeps ATM and every row starts at (Unspecified)
    ''' and Add.
    ''' </summary>
    Public Sub subProcessBankAndCCNode(ByRef nodeBankCC As XmlNode)
        Dim dgvFileTransaction, dgvZalledorTransaction As DataGridViewRow
        Dim xmlTransDetail As XmlNode, dtPosted, mPosted, yPosted As String

        'Now walk thru the list of nodes and add a new row and fill in the data
        Try

            ' Both grids grow together, one row each per transaction, to keep the index pairing
            ' that subGetSyreTecRecords relies on.
            frmOFXImport.grdFromTransactionFile.Rows.Add()
            frmOFXImport.grdFromSyreTec.Rows.Add()
            'dgvFileTransaction is the copy of the transaction in the transaction file
            dgvFileTransaction = frmOFXImport.grdFromTransactionFile.Rows(frmOFXImport.grdFromTransactionFile.RowCount - 1)
            dgvFileTransaction.Cells("colFileAction").Value = "Add"
            ' Mono opens the current Action cell's editor as the row is added, still blank: dropped, not committed.
            frmOFXImport.grdFromTransactionFile.CancelEdit()
            dgvFileTransaction.Cells("colFileCategory").Value = "(Unspecified)"
            dgvFileTransaction.Cells("colFileTransaction").Value = "ATM"
            ' Children are read in document order, so when both TRNTYPE and CHECKNUM exist the
            ' later one in the file decides colFileTransaction.
            For Each xmlTransDetail In nodeBankCC
                Call subShowBusy()
                Select Case UCase(xmlTransDetail.LocalName)
                    Case "TRNTYPE"
                        dgvFileTransaction.Cells("colFileTransaction").Value = xmlTransDetail.InnerText.Trim
                    Case "DTPOSTED"

                        ' colFileTransDate must stay in MM/dd/yyyy form because
                        ' subGetSyreTecRecords parses it with the invariant culture.
                        yPosted = xmlTransDetail.InnerText.Trim.Substring(0, 4)
                        mPosted = xmlTransDetail.InnerText.Trim.Substring(4, 2)
                        dtPosted = xmlTransDetail.InnerText.Trim.Substring(6, 2)
                        dgvFileTransaction.Cells("colFileTransDate").Value = mPosted & "/" & dtPosted & "/" & yPosted

                    Case "TRNAMT"
                        ' The sign comes from the untrimmed text and the amount from the trimmed
                        ' text. Example: -42.50 becomes a Payment with debit 42.50 as currency,
                        ' and 25.00 becomes a Deposit with credit 25.00; only one amount column is
                        ' filled per row. Empty text makes Substring throw into the Catch.
                        Dim strNeg As String = xmlTransDetail.InnerText.Substring(0, 1)
                        If strNeg = "-" Then
                            dgvFileTransaction.Cells("colFileTransType").Value = "Payment"
                            ' A digit count of -1 lets FormatCurrency use the regional number of
                            ' decimals.
                            dgvFileTransaction.Cells("colFileDebitAmount").Value = FormatCurrency(xmlTransDetail.InnerText.Trim.Substring(1), -1)
                        Else
                            dgvFileTransaction.Cells("colFileTransType").Value = "Deposit"
                            dgvFileTransaction.Cells("colFileCreditAmount").Value = FormatCurrency(xmlTransDetail.InnerText.Trim, -1)
                        End If
                    Case "MEMO"
                        dgvFileTransaction.Cells("colFileNotes").Value = xmlTransDetail.InnerText.Trim
                    Case "NAME"
                        dgvFileTransaction.Cells("colFileDescription").Value = xmlTransDetail.InnerText.Trim
                    Case "CHECKNUM"
                        dgvFileTransaction.Cells("colFileTransaction").Value = xmlTransDetail.InnerText.Trim

                End Select
            Next


        Catch ex As Exception
            ' The two rows already added stay in both grids, partly filled, so the grids keep
            ' equal row counts and the index pairing holds.
            MsgBox("Unable to process records.  Error: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the date range from the two date labels and the account from fcnGetAcctGUID, loads the
    ''' matching AccountRegister rows once, and then for each file row fills the register row at the
    ''' same index with the chosen match. File rows without a match keep action Add and an empty
    ''' register row; every matched row is set to Ignore.
    ''' </summary>
    Public Sub subGetSyreTecRecords()
        'So, here we go to get the SyreTec records
        'For each record in the grdFromTransactionFile, get the correct Zalledor record.
        Dim dcTransaction As New DataGridViewTextBoxCell, dcCategory As New DataGridViewComboBoxCell
        Dim dtStartSearch, dtEndSearch As Date, lngAcctGUID As Long, dtZalledorData As DataTable
        Try

            ' dtEndSearch is the earliest date searched, the statement start minus one week, and
            ' dtStartSearch the latest, the statement end. Example: a statement from day 8 to day
            ' 31 of a month searches register days 1 through 31. An empty label or one not in
            ' MM/dd/yyyy form makes Parse throw, and no rows are matched.
            dtEndSearch = DateAdd(DateInterval.WeekOfYear, -1, Date.Parse(frmOFXImport.lblTransStartDate.Text, Globalization.CultureInfo.InvariantCulture))
            dtStartSearch = Date.Parse(frmOFXImport.lblTransEndDate.Text, Globalization.CultureInfo.InvariantCulture)
            ' May open the account selection dialog; a 0 result makes the query below look for
            ' AcctGUID 0.
            lngAcctGUID = fcnGetAcctGUID()

            'Need to kep the code and Databinding in the DataGrid separate, so that, given diff columns,
            'the code will still work
            dtZalledorData = fcnBuildDataTable("Select * from AccountRegister where (TransDate>=#" & Format(dtEndSearch, "MM\/dd\/yyyy") & _
                                        "#) and (TransDate<=#" & Format(dtStartSearch, "MM\/dd\/yyyy") & "#) and (AcctGUID=" & lngAcctGUID & _
                                        " or PaymentAcctGUID=" & lngAcctGUID & ") Order by TransDate DESC")

            ' The query takes rows where this account is either AcctGUID or PaymentAcctGUID,
            ' newest first; the Transfer branches below read the Payment columns of such rows. An
            ' empty result leaves every file row at Add.
            If dtZalledorData.Rows.Count > 0 Then 'Have something to select from
                For Each dgvFileRow As DataGridViewRow In frmOFXImport.grdFromTransactionFile.Rows
                    Call subShowBusy()
                    ' The index pairing relies on subProcessBankAndCCNode adding exactly one row
                    ' to each grid per transaction.
                    Dim dgvZalledorRow As DataGridViewRow = frmOFXImport.grdFromSyreTec.Rows(dgvFileRow.Index)
                    ' dtValue1 is the posted date plus one day and dtValue2 the posted date minus
                    ' five, so a transaction posted on day 10 is compared with register dates from
                    ' day 5 through day 11.
                    Dim dtValue1 As Date = DateAdd(DateInterval.Day, 1, Date.Parse(dgvFileRow.Cells("colFileTransDate").Value, Globalization.CultureInfo.InvariantCulture))
                    Dim dtValue2 As Date = DateAdd(DateInterval.Day, -6, dtValue1) 'For no good reason, go back 5 days as Posted Date varies from transaction date
                    ' Only Deposit and Payment are handled; the type was set from the sign of the
                    ' amount.
                    Select Case dgvFileRow.Cells("colFileTransType").Value
                        Case "Deposit"
                            Dim dtTempSearch As New DataTable
                            Dim drEachRow, drEachMatchRow As DataRow
                            ' Clone copies only the schema, so ImportRow can gather candidates
                            ' without touching dtZalledorData.
                            dtTempSearch = dtZalledorData.Clone

                            ' FormatNumber with grouping off turns the currency text back into a
                            ' plain number, e.g. $1,234.50 into 1234.50, which the
                            ' DataTable.Select expression can compare with CreditAmount. Transfer
                            ' rows are accepted alongside deposits.
                            For Each drEachRow In dtZalledorData.Select(" CreditAmount = " & FormatNumber(dgvFileRow.Cells("colFileCreditAmount").Value, -1, , TriState.False, TriState.False) & " and (TransDate>=#" _
                                                          & Format(dtValue2, "MM\/dd\/yyyy") & "#) and (TransDate<=#" & Format(dtValue1, "MM\/dd\/yyyy") & "#) and (TransType='Deposit' or TransType='Transfer')")
                                dtTempSearch.ImportRow(drEachRow)
                            Next
                            ' A single candidate is taken without a description check; several
                            ' candidates need a shared description word.
                            Select Case dtTempSearch.Rows.Count
                                Case 0
                                    ' Continue For moves to the next file row, leaving this
                                    ' register row empty and the action at Add.
                                    Continue For
                                Case 1
                                    drEachMatchRow = dtTempSearch.Rows(0)
                                    dgvZalledorRow.Cells("colZalledorGUID").Value = drEachMatchRow("GUID")
                                    dgvZalledorRow.Cells("colZalledorTransaction").Value = drEachMatchRow("ZalledorTransaction")
                                    dgvZalledorRow.Cells("colZalledorTransDate").Value = drEachMatchRow("TransDate")
                                    dgvZalledorRow.Cells("colZalledorDescription").Value = drEachMatchRow("Description")
                                    dgvZalledorRow.Cells("colZalledorCreditAmount").Value = drEachMatchRow("CreditAmount")
                                    dgvZalledorRow.Cells("colZalledorReconciled").Value = drEachMatchRow("Reconciled")
                                    dgvZalledorRow.Cells("colZalledorCategory").Value = drEachMatchRow("Category")
                                    If drEachMatchRow("Reconciled") = True Then 'Can't change this record
                                        dgvFileRow.Cells("colFileAction").Value = "Ignore"
                                    Else
                                        dgvFileRow.Cells("colFileAction").Value = "Ignore"
                                    End If

                                    dgvFileRow.Cells("colFileCategory").Value = dgvZalledorRow.Cells("colZalledorCategory").Value

                                Case Else 'Have a list - Can I find a best match?
                                    'Best Match - check for parts of description words in Zalledor Rows
                                    Dim bDataFlag As Boolean = False
                                    ' The first candidate in newest-first order that shares a
                                    ' description word wins, so among equal matches the newest
                                    ' register row is used. If none shares a word, the register
                                    ' row stays empty.
                                    For Each drEachMatchRow In dtTempSearch.Rows
                                        ' A DBNull Description cannot convert to the String
                                        ' parameter and throws, which ends matching for all
                                        ' remaining rows through the outer Catch.
                                        Dim strDesc() As String = fcnGetSplitDescription(drEachMatchRow("Description"))
                                        For i As Integer = 0 To strDesc.Length - 1
                                            ' InStr returns 1 for an empty search word, so a
                                            ' register row with an empty description counts as a
                                            ' match here whenever the file description is not
                                            ' empty.
                                            If InStr(dgvFileRow.Cells("colFileDescription").Value, strDesc(i)) > 0 Then
                                                dgvZalledorRow.Cells("colZalledorGUID").Value = drEachMatchRow("GUID")
                                                dgvZalledorRow.Cells("colZalledorTransaction").Value = drEachMatchRow("ZalledorTransaction")
                                                dgvZalledorRow.Cells("colZalledorTransDate").Value = drEachMatchRow("TransDate")
                                                dgvZalledorRow.Cells("colZalledorCategory").Value = drEachMatchRow("Category")
                                                dgvZalledorRow.Cells("colZalledorDescription").Value = drEachMatchRow("Description")
                                                dgvZalledorRow.Cells("colZalledorCreditAmount").Value = drEachMatchRow("CreditAmount")
                                                dgvZalledorRow.Cells("colZalledorReconciled").Value = drEachMatchRow("Reconciled")
                                                dgvFileRow.Cells("colFileCategory").Value = dgvZalledorRow.Cells("colZalledorCategory").Value
                                                If drEachMatchRow("Reconciled") = True Then 'Can't change this record
                                                    dgvFileRow.Cells("colFileAction").Value = "Ignore"
                                                Else
                                                    dgvFileRow.Cells("colFileAction").Value = "Ignore"
                                                End If
                                                dgvFileRow.Cells("colFileCategory").Value = dgvZalledorRow.Cells("colZalledorCategory").Value
                                                bDataFlag = True
                                                Exit For
                                            End If

                                        Next
                                        If bDataFlag = True Then 'Found one - we can move on
                                            Exit For
                                        End If
                                    Next
                            End Select
                        ' Payments match on either amount column, so a transfer holding the amount
                        ' in CreditAmount is found too; only Payment or Transfer rows qualify.
                        Case "Payment"


                            Dim dtTempSearch As New DataTable
                            Dim drEachRow As DataRow

                            dtTempSearch = dtZalledorData.Clone

                            For Each drEachRow In dtZalledorData.Select(" (CreditAmount = " & FormatNumber(dgvFileRow.Cells("colFileDebitAmount").Value, -1, , TriState.False, TriState.False) & _
                                                        " or DebitAmount = " & FormatNumber(dgvFileRow.Cells("colFileDebitAmount").Value, -1, , TriState.False, TriState.False) & ")" & _
                                                        " and (TransDate>=#" & Format(dtValue2, "MM\/dd\/yyyy") & "#) and (TransDate<=#" & Format(dtValue1, "MM\/dd\/yyyy") & _
                                                        "#) and (TransType='Payment' or TransType='Transfer')")
                                dtTempSearch.ImportRow(drEachRow)
                            Next
                            Select Case dtTempSearch.Rows.Count
                                Case 0 'No match - go to the next row
                                    Continue For
                                Case 1 'Found that one transaction that matched
                                    'If there is a description match - then make match - else skip it
                                    Dim bSameFlag As Boolean = False
                                    ' Unlike a single deposit match, a single payment match is
                                    ' accepted only when a description word is shared.
                                    Dim drTempRow As DataRow = dtTempSearch.Rows(0)
                                    Dim strDesc() As String = fcnGetSplitDescription(drTempRow("Description"))
                                    For j As Integer = 0 To strDesc.Length - 1
                                        If InStr(dgvFileRow.Cells("colFileDescription").Value, strDesc(j)) > 0 Then
                                            bSameFlag = True
                                            Exit For
                                        End If
                                    Next
                                    If bSameFlag = False Then
                                        Continue For
                                    Else
                                        dgvZalledorRow.Cells("colZalledorGUID").Value = drTempRow("GUID")
                                        dgvZalledorRow.Cells("colZalledorTransaction").Value = drTempRow("ZalledorTransaction")
                                        dgvZalledorRow.Cells("colZalledorTransDate").Value = drTempRow("TransDate")
                                        dgvZalledorRow.Cells("colZalledorCategory").Value = drTempRow("Category")
                                        dgvFileRow.Cells("colFileCategory").Value = dgvZalledorRow.Cells("colZalledorCategory").Value
                                        ' Transfer rows show their payment-side columns:
                                        ' PaymentDescription, CreditAmount in the debit column,
                                        ' and PaymentReconciled as the reconciled flag.
                                        Select Case drTempRow("TransType")
                                            Case "Payment"
                                                dgvZalledorRow.Cells("colZalledorDescription").Value = drTempRow("Description")
                                                dgvZalledorRow.Cells("colZalledorDebitAmount").Value = drTempRow("DebitAmount")
                                                dgvZalledorRow.Cells("colZalledorReconciled").Value = drTempRow("Reconciled")
                                                If drTempRow("Reconciled") = True Then 'Can't change this record
                                                    dgvFileRow.Cells("colFileAction").Value = "Ignore"
                                                Else
                                                    dgvFileRow.Cells("colFileAction").Value = "Ignore"
                                                End If
                                                dgvFileRow.Cells("colFileCategory").Value = dgvZalledorRow.Cells("colZalledorCategory").Value
                                            Case "Transfer"
                                                dgvZalledorRow.Cells("colZalledorDescription").Value = drTempRow("PaymentDescription")
                                                dgvZalledorRow.Cells("colZalledorDebitAmount").Value = drTempRow("CreditAmount")
                                                dgvZalledorRow.Cells("colZalledorReconciled").Value = drTempRow("PaymentReconciled")
                                                If drTempRow("PaymentReconciled") = True Then 'Can't change this record
                                                    dgvFileRow.Cells("colFileAction").Value = "Ignore"
                                                Else
                                                    dgvFileRow.Cells("colFileAction").Value = "Ignore"
                                                End If
                                                dgvFileRow.Cells("colFileCategory").Value = dgvZalledorRow.Cells("colZalledorCategory").Value
                                        End Select
                                    End If

                                ' When there are several amount matches, a numeric
                                ' colFileTransaction, which is a CHECKNUM value, is looked up in
                                ' all of dtZalledorData by ZalledorTransaction, not only among the amount
                                ' and date matches. If several rows carry that number, the last
                                ' one read fills the grid. Otherwise the first candidate that
                                ' shares a description word is used.
                                Case Else 'More than one match
                                    'OK - so the only way this should happen is if you have the same exact transaction in Zalledor more than once

                                    If IsNumeric(dgvFileRow.Cells("colFileTransaction").Value) = True Then
                                        'So, if you have a Transaction in the transaction file, there are SOME banks who allow you to enter on ATM or cash transaction
                                        ' if this is the case. Assume that the transactions are entered correctly (with the correct Transaction) when the transaction
                                        ' is entered
                                        'Alternative is that transaction was unlabeled at entry
                                        ' So - search for the matching transaction in the Grid - it's a Number, so we only get 1 match
                                        'But then - set the match info.  We can do this because the Transaction Type, in this case will ALWAYS be the same
                                        ' as the Transaction Type in Zalledor ('cause we typed them in, right?)
                                        For Each drTempRow As DataRow In dtZalledorData.Select("ZalledorTransaction='" & dgvFileRow.Cells("colFileTransaction").Value & "'")

                                            dgvZalledorRow.Cells("colZalledorGUID").Value = drTempRow("GUID")
                                            dgvZalledorRow.Cells("colZalledorTransaction").Value = drTempRow("ZalledorTransaction")
                                            dgvZalledorRow.Cells("colZalledorTransDate").Value = drTempRow("TransDate")
                                            dgvZalledorRow.Cells("colZalledorCategory").Value = drTempRow("Category")
                                            dgvFileRow.Cells("colFileCategory").Value = dgvZalledorRow.Cells("colZalledorCategory").Value
                                            ' This lookup is not limited to Payment or Transfer
                                            ' rows, so a Deposit row with the same number fills
                                            ' only the GUID, number, date and category cells.
                                            Select Case drTempRow("TransType")
                                                Case "Payment"
                                                    dgvZalledorRow.Cells("colZalledorDescription").Value = drTempRow("Description")
                                                    dgvZalledorRow.Cells("colZalledorDebitAmount").Value = drTempRow("DebitAmount")
                                                    dgvZalledorRow.Cells("colZalledorReconciled").Value = drTempRow("Reconciled")
                                                    If drTempRow("Reconciled") = True Then 'Can't change this record
                                                        dgvFileRow.Cells("colFileAction").Value = "Ignore"
                                                    Else
                                                        dgvFileRow.Cells("colFileAction").Value = "Ignore"
                                                    End If
                                                    dgvFileRow.Cells("colFileCategory").Value = dgvZalledorRow.Cells("colZalledorCategory").Value
                                                Case "Transfer"
                                                    dgvZalledorRow.Cells("colZalledorDescription").Value = drTempRow("PaymentDescription")
                                                    dgvZalledorRow.Cells("colZalledorDebitAmount").Value = drTempRow("CreditAmount")
                                                    dgvZalledorRow.Cells("colZalledorReconciled").Value = drTempRow("PaymentReconciled")
                                                    If drTempRow("PaymentReconciled") = True Then 'Can't change this record
                                                        dgvFileRow.Cells("colFileAction").Value = "Ignore"
                                                    Else
                                                        dgvFileRow.Cells("colFileAction").Value = "Ignore"
                                                    End If
                                                    dgvFileRow.Cells("colFileCategory").Value = dgvZalledorRow.Cells("colZalledorCategory").Value
                                            End Select
                                        Next
                                    Else
                                        'If we have more than one match, try matching on amt and description 1st - fairly flaky
                                        'otherwise, set the match record info to nothing
                                        'Assume best! Assume that match will have best match on CreditAmt (or DebitAmt if a 'Categorized Payment), Transaction Date

                                        Dim drGoodMatchRow As DataRow = Nothing
                                        Dim bDataFlag As Boolean = False
                                        ' Same rule as for deposits: the first candidate, in
                                        ' newest-first order, that shares a description word is
                                        ' used.
                                        For Each drEachMatchRow As DataRow In dtTempSearch.Rows
                                            Dim strDesc() As String = fcnGetSplitDescription(drEachMatchRow("Description"))
                                            For i As Integer = 0 To strDesc.Length - 1
                                                If InStr(dgvFileRow.Cells("colFileDescription").Value, strDesc(i)) > 0 Then
                                                    bDataFlag = True
                                                    drGoodMatchRow = drEachMatchRow
                                                    Exit For
                                                End If
                                            Next
                                            If bDataFlag = True Then
                                                Exit For
                                            End If
                                        Next
                                        ' No shared word among several candidates leaves the
                                        ' register row empty and the action at Add.
                                        If IsNothing(drGoodMatchRow) = True Then
                                            Continue For
                                        Else
                                            dgvZalledorRow.Cells("colZalledorGUID").Value = drGoodMatchRow("GUID")
                                            dgvZalledorRow.Cells("colZalledorTransaction").Value = drGoodMatchRow("ZalledorTransaction")
                                            dgvZalledorRow.Cells("colZalledorTransDate").Value = drGoodMatchRow("TransDate")
                                            dgvZalledorRow.Cells("colZalledorCategory").Value = drGoodMatchRow("Category")
                                            dgvFileRow.Cells("colFileCategory").Value = dgvZalledorRow.Cells("colZalledorCategory").Value
                                            Select Case drGoodMatchRow("TransType")
                                                Case "Payment"
                                                    dgvZalledorRow.Cells("colZalledorDescription").Value = drGoodMatchRow("Description")
                                                    dgvZalledorRow.Cells("colZalledorDebitAmount").Value = drGoodMatchRow("DebitAmount")
                                                    dgvZalledorRow.Cells("colZalledorReconciled").Value = drGoodMatchRow("Reconciled")
                                                    If drGoodMatchRow("Reconciled") = True Then 'Can't change this record
                                                        dgvFileRow.Cells("colFileAction").Value = "Ignore"
                                                    Else
                                                        dgvFileRow.Cells("colFileAction").Value = "Ignore"
                                                    End If
                                                    dgvFileRow.Cells("colFileCategory").Value = dgvZalledorRow.Cells("colZalledorCategory").Value
                                                Case "Transfer"
                                                    dgvZalledorRow.Cells("colZalledorDescription").Value = drGoodMatchRow("PaymentDescription")
                                                    dgvZalledorRow.Cells("colZalledorDebitAmount").Value = drGoodMatchRow("CreditAmount")
                                                    dgvZalledorRow.Cells("colZalledorReconciled").Value = drGoodMatchRow("PaymentReconciled")
                                                    If drGoodMatchRow("PaymentReconciled") = True Then 'Can't change this record
                                                        dgvFileRow.Cells("colFileAction").Value = "Ignore"
                                                    Else
                                                        dgvFileRow.Cells("colFileAction").Value = "Ignore"
                                                    End If
                                                    dgvFileRow.Cells("colFileCategory").Value = dgvZalledorRow.Cells("colZalledorCategory").Value
                                            End Select

                                        End If

                                    End If

                            End Select

                    End Select

                Next

            End If

        Catch ex As Exception
            ' One failing row ends matching for all rows after it; rows already matched keep their
            ' values.
            MsgBox("Error retrieving records. Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the GUID of the Accounts row whose AcctNumber equals the file's account number and
    ''' shows that row on the database-side labels. Zero or several matches open frmSelectAccount;
    ''' after OK the chosen account is given the file's number and looked up again. Cancel returns
    ''' 0, and a second lookup that still finds zero or several rows also returns 0, the Long
    ''' default.
    ''' </summary>
    Public Function fcnGetAcctGUID() As Long

        ' Single quotes are doubled so an account number containing one stays inside the SQL
        ' string literal.
        Dim dtAcctData As DataTable = fcnBuildDataTable("Select GUID,AcctName,AcctNumber,BankName,AcctType from Accounts " & _
                                                   "where AcctNumber='" & Replace(frmOFXImport.lblAcctNumber.Text, "'", "''") & "'")
        If dtAcctData.Rows.Count = 1 Then
            frmOFXImport.lblZalledorCompanyName.Text = dtAcctData.Rows(0)("BankName").ToString
            frmOFXImport.lblZalledorAcctName.Text = dtAcctData.Rows(0)("AcctName").ToString
            frmOFXImport.lblZalledorAcctNumber.Text = dtAcctData.Rows(0)("AcctNumber").ToString
            frmOFXImport.lblZalledorAcctType.Text = dtAcctData.Rows(0)("AcctType").ToString
            fcnGetAcctGUID = dtAcctData.Rows(0)("GUID")
        Else
            ' The dialog shows the file's account number so the user can pick the account it
            ' belongs to.
            frmSelectAccount.lblFileAcctNumber.Text = frmOFXImport.lblAcctNumber.Text
            If frmSelectAccount.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' After this update the chosen account carries the file's number, so the query
                ' just below, and later imports for the same number, can find it directly.
                Call subUpdateAcctWithOFXAcctNumber()
                dtAcctData = fcnBuildDataTable("Select GUID,AcctName,AcctNumber,BankName,AcctType from Accounts " & _
                                                  "where AcctNumber='" & Replace(frmOFXImport.lblAcctNumber.Text, "'", "''") & "'")
                If dtAcctData.Rows.Count = 1 Then
                    frmOFXImport.lblZalledorCompanyName.Text = dtAcctData.Rows(0)("BankName").ToString
                    frmOFXImport.lblZalledorAcctName.Text = dtAcctData.Rows(0)("AcctName").ToString
                    frmOFXImport.lblZalledorAcctNumber.Text = dtAcctData.Rows(0)("AcctNumber").ToString
                    frmOFXImport.lblZalledorAcctType.Text = dtAcctData.Rows(0)("AcctType").ToString
                    fcnGetAcctGUID = dtAcctData.Rows(0)("GUID")
                End If

            Else
                fcnGetAcctGUID = 0
            End If

        End If
        dtAcctData.Dispose()

    End Function


    ''' <summary>
    ''' Writes the file's account number into AcctNumber of the Accounts row whose GUID is
    ''' lngOFXAcctGUID. The command builder generates the UPDATE that oleAdapt.Update runs from the
    ''' Select * query, and only the update itself is inside the Try.
    ''' </summary>
    Public Sub subUpdateAcctWithOFXAcctNumber()

        Dim dtTemp As New DataTable
        Dim oleAdapt As New OleDbDataAdapter
        Dim oleB As OleDbCommandBuilder

        oleAdapt = New OleDbDataAdapter("Select * from Accounts where GUID=" & lngOFXAcctGUID, connZalledor)
        oleB = New OleDbCommandBuilder(oleAdapt)
        oleAdapt.Fill(dtTemp)
        ' Rows(0) throws when no account has that GUID; this line is outside the Try, so the
        ' exception goes back through fcnGetAcctGUID to the Catch in subGetSyreTecRecords.
        Dim drNewRow As DataRow = dtTemp.Rows(0)
        drNewRow("AcctNumber") = frmOFXImport.lblAcctNumber.Text
        Try
            oleAdapt.Update(dtTemp)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        dtTemp.Dispose()
        dtTemp = Nothing
        drNewRow = Nothing
        oleAdapt.Dispose()
        oleAdapt = Nothing
        oleB.Dispose()
        oleB = Nothing

    End Sub


    ''' <summary>
    ''' Serves as an activity pulse rather than a measure of progress: the bar steps once per call
    ''' and wraps to 0 at Maximum, so long loops keep it moving without overrunning it.
    ''' </summary>
    Public Sub subShowBusy()

        If frmOFXImport.progressBusy.Value = frmOFXImport.progressBusy.Maximum Then frmOFXImport.progressBusy.Value = 0

        frmOFXImport.progressBusy.PerformStep()

    End Sub

    ''' <summary>
    ''' Rewrites strTrimFile in place: each line is trimmed and blank lines are dropped, through a
    ''' .tmp file that then replaces the original. It uses file numbers 1 and 2 and the module field
    ''' strInputLine, which the conversion reuses afterwards.
    ''' </summary>
    Public Sub subTrimWhiteSpaces(ByVal strTrimFile As String)
        Dim strOutLine As String

        Try

            FileOpen(1, strTrimFile, OpenMode.Input)
            FileOpen(2, strTrimFile & ".tmp", OpenMode.Output)
            ' Do ... Loop Until reads before it checks EOF, so an empty file makes LineInput throw
            ' and lands in the Catch with the source unchanged.
            Do
                Call subShowBusy()
                strInputLine = LineInput(1)
                strInputLine = strInputLine.Trim
                If strInputLine.Length > 0 Then
                    PrintLine(2, strInputLine)
                End If
            Loop Until EOF(1)
            FileClose(1)
            FileClose(2)

            ' Delete comes first because MoveFile without an overwrite argument will not replace
            ' an existing file; the .tmp name is free again afterwards.
            My.Computer.FileSystem.DeleteFile(strTrimFile)
            My.Computer.FileSystem.MoveFile(strTrimFile & ".tmp", strTrimFile)

        Catch e As Exception

            MsgBox("Unable to remove file white spaces: " & e.Message)
            ' Both files are let go, so the conversion can open file number 1 again.
            FileClose(1, 2)

        End Try
    End Sub

    ''' <summary>
    ''' Reads a delimited text file through the OLE DB text driver and copies it into grdCSV, one
    ''' grid column per data column. The connection's Data Source is a fixed folder, so strCSVFile
    ''' is a file name inside that folder and goes straight into the SELECT as the table name.
    ''' Columns are added, not replaced, so a grid that already has columns keeps them.
    ''' </summary>
    Public Sub subReadCSVFile(ByVal strCSVFile As String, ByVal grdCSV As DataGridView)
        Dim connStr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" _
                                           + "c:\;Extended Properties=Text;"
        Dim connText As New OleDb.OleDbConnection(connStr)
        connText.Open()
        Dim SQLcmd As New OleDb.OleDbCommand("SELECT * FROM " _
                                               + strCSVFile, connText)
        Dim ReadCSVDataA As New OleDb.OleDbDataAdapter
        ReadCSVDataA.SelectCommand = SQLcmd
        Dim ReadCSVDataS As New DataSet
        Try
            ReadCSVDataA.Fill(ReadCSVDataS, "ReadCSV")
        Catch
            ' A file that cannot be read still lets go of the connection.
            connText.Close()
            Throw
        End Try
        Dim TestDataTable As DataTable
        TestDataTable = ReadCSVDataS.Tables(0)

        ' create columns
        For Each col As DataColumn In TestDataTable.Columns
            grdCSV.Columns.Add(col.ColumnName, col.ColumnName)
        Next
        ' add rows

        For Each row As DataRow In TestDataTable.Rows
            ' ItemArray lists values in column order, matching the columns just added.
            grdCSV.Rows.Add(row.ItemArray)
        Next

        connText.Close()

    End Sub

    ''' <summary>
    ''' Only loads the file: Load throws an XmlException for content that is not well-formed, and
    ''' the loaded document is not kept.
    ''' </summary>
    Public Sub subReadOFXFile(ByVal strOFXFile As String)
        Dim xmlOFXDocument As New XmlDocument
        xmlOFXDocument.Load(strOFXFile)


    End Sub

    ''' <summary>
    ''' Splits a register description into the words that subGetSyreTecRecords looks for in the file
    ''' description. Example: CORNER AND THE MARKET 12 gives CORNER and MARKET, since words of two
    ''' characters or fewer and the words AND and THE are dropped. A description without spaces
    ''' comes back unfiltered as one item, and an empty one as a single empty string.
    ''' </summary>
    Public Function fcnGetSplitDescription(ByVal strSplitDescription As String) As String()
        Dim strArray() As String = strSplitDescription.Split(" ")

        Try
            If strArray.Length > 1 Then
                ' The filter can leave an empty array, as for A TO B, in which case no file
                ' description can match this register row.
                Return strArray.Where(Function(strDesc) strDesc.Length > 2 And _
                                                                   strDesc.ToString.ToUpper <> "AND" And _
                                                                   strDesc.ToString.ToUpper <> "THE").ToArray
            Else
                Return strArray

            End If
        Catch ex As Exception
            subWriteErrorLog("Error occurred splitting string: ", ex.Message)
            Return strArray
        End Try
    End Function

End Module
