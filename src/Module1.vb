Imports System.Data.OleDb

Module Module1
    Public Const swVersion As String = "6.5.1"
    Public Const product As String = "InfoSafe"
    Public Const CreatorID As String = "WISF"
    Public Const HelpFileName As String = "InfoSafe Help.chm"
    Public Const DataFileName As String = "InfoSafePlus.mdb"
    Public Const OldCdbFile As String = "InfoSafeMain.cdb"
    Public Const ini_filename As String = "infosafeplus.ini"
    Public Const prefs_table As String = "InfoSafePrefs"
    Public Const buylink As String = "http://www.softvendor.example/infosafe/"
    Public Const EDoverlay As String = "OVERLAY_KEY_0016" ' must hold 16 chars
    Public Const EDxor As String = "XOR_KEY_9" ' must hold 9 chars
    Public Const pw_check As String = "PASSWORD_CHECK_PLACEHOLDER"
    Public regTitle As String
    Public regName As String
    Public regCode As String
    Public Const maxMasterCat As Integer = 50
    Public Const maxMasterField As Integer = 100
    Public Const maxCatLength As Integer = 25
    Public Const maxFieldLength As Integer = 15
    Public codeKey As Integer = 210
    Public pw_fKey As String = "KEY_PLACEHOLDER"
    ''' <summary>
    ''' Holds 16 entries (indices 0 to 15), one character code each; build_array_overlay fills it,
    ''' and encode and decode step through it in turn, wrapping back to 0 after index 15.
    ''' </summary>
    Public array_overlay(15) As Integer
    ''' <summary>
    ''' Holds 9 entries (indices 0 to 8); encode and decode XOR each character with these in turn,
    ''' wrapping after index 8. Since 9 and 16 share no factor, the overlay and XOR positions only
    ''' line up again every 144 characters.
    ''' </summary>
    Public array_xor(8) As Integer
    ''' <summary>
    ''' Filled by LoadFieldsArray: the first index picks a row and the second picks display name,
    ''' column name or size text.
    ''' </summary>
    Public DBFields(42, 3) As String
    Public last_obj As Control = Nothing
    Public pwgen_result As Integer
    Public currPW As String = ""
    Public pw_correct As Integer
    Public varRecords As Integer
    Public varFormat As Integer
    Public varNewPage As Integer
    ''' <summary>
    ''' Four slots each (indices 0 to 3), kept in step by index: slot n of SearchText, SearchField
    ''' and SearchType describe the same search term.
    ''' </summary>
    Public SearchText(3) As String
    Public SearchField(3) As String
    Public SearchType(3) As String
    Public SearchOperator As String
    Public SearchSort As String
    Public Criteria As String
    Public lastMaster As Integer
    Public delsec As Integer
    Public delatt As Integer
    Public destatt As Integer
    Public lockmin As Integer

    ''' <summary>
    ''' Scrambles a string one character at a time, walking the source from its last character to
    ''' its first. Each character has an index-based offset taken away, is XORed with array_xor and
    ''' has array_overlay added, wrapping into 0..255. Five codes are written as five-character
    ''' escapes, so the output can be longer than the input. Call build_array_overlay first, because
    ''' the result depends on whatever the two arrays hold at call time. An empty source gives "".
    ''' </summary>
    Public Function encode(ByRef source As String) As String
        Dim tempValue As String
        Dim i, OvIdx, ascii, theValue As Integer
        OvIdx = 0 ' start at first overlay idx
        Dim XorIdx As Integer = 0 ' start at first xor idx
        tempValue = "" 'reset
        For i = 1 To Len(source) ' reverse each character in the string and go thru it
            'ascii value of the character at the current distance from end of string
            ascii = Asc(Mid(source, Len(source) - i + 1, 1))
            ' ((OvIdx - 1) * 2 + 3) equals 2 * OvIdx + 1, so the offset is 1 at overlay position 0
            ' and 31 at position 15. For example, "A" (65) at position 0 becomes 64. One wrap is
            ' enough: a code from 0 to 255 minus at most 31 cannot fall below -256.
            theValue = ascii - ((OvIdx - 1) * 2 + 3)
            If theValue > 255 Then
                theValue -= 256
            ElseIf theValue < 0 Then
                theValue += 256
            End If
            ' x-or the current value with one from the string
            theValue = theValue Xor array_xor(XorIdx)
            ' modulate the ascii value based on the array value from above
            theValue += array_overlay(OvIdx)
            If theValue > 255 Then
                theValue -= 256
            ElseIf theValue < 0 Then
                theValue += 256
            End If
            ' Both counters advance once per output character. The k-th encoded character
            ' therefore always used overlay position (k-1) mod 16 and XOR position (k-1) mod 9,
            ' and decode depends on this when it walks forward from 0.
            OvIdx += 1 ' next element in array
            If OvIdx = 16 Then OvIdx = 0 ' but wrap if at the end of the overlay
            XorIdx += 1 ' next element in array
            If XorIdx = 9 Then XorIdx = 0
            ' use the result to create the encoded character
            ' replace special characters with escape codes so they are not misinterpreted when the data comes back in from the db
            If theValue = 34 Then
                tempValue = tempValue + "&scqt"
            ElseIf theValue = 10 Then
                tempValue = tempValue + "&sccr"
            ElseIf theValue = 13 Then
                tempValue = tempValue + "&sclf"
            ElseIf theValue = 0 Then
                tempValue = tempValue + "&sczr"
            ElseIf theValue = 26 Then
                tempValue = tempValue + "&scef"
            Else
                tempValue = tempValue + Chr(theValue)
            End If
        Next i
        Return tempValue
    End Function
    ''' <summary>
    ''' Reverses encode. It first expands the escapes back into single characters, then walks
    ''' forward, undoing each step in the opposite order: subtract the overlay, XOR, then add the
    ''' index offset. It prepends each result, which undoes encode's reversed walk. source is ByRef,
    ''' so the caller's variable is left holding the unescaped text. The overlay and XOR arrays must
    ''' match the ones used when the text was encoded, or the output is different text with no error
    ''' raised. On Error Resume Next means any failure is skipped, and the text built so far is
    ''' returned.
    ''' </summary>
    Public Function decode(ByRef source As String) As String
        On Error Resume Next
        decode = ""
        Dim i, OvIdx, ascii, theValue As Integer
        OvIdx = 0
        Dim XorIdx As Integer = 0
        ' restore the special characters from their escape codes
        source = Replace(source, "&scqt", Chr(34))
        source = Replace(source, "&sccr", ControlChars.Lf)
        source = Replace(source, "&sclf", ControlChars.Cr)
        source = Replace(source, "&sczr", ControlChars.NullChar)
        source = Replace(source, "&scef", Chr(26))
        For i = 1 To Len(source) ' go thru it
            ascii = Asc(Mid(source, i, 1))
            ' The first undo step. encode added the overlay last, so decode must remove it first,
            ' wrapping into 0..255 exactly as encode did.
            theValue = ascii - array_overlay(OvIdx)
            If theValue < 0 Then
                theValue += 256
            ElseIf theValue > 255 Then
                theValue -= 256
            End If
            theValue = theValue Xor array_xor(XorIdx)
            ' Adds back the 2 * OvIdx + 1 offset that encode subtracted. Continuing the example:
            ' 169 - 100 = 69, 69 Xor 5 = 64, and 64 + 1 = 65, which is "A".
            theValue += ((OvIdx - 1) * 2 + 3)
            If theValue < 0 Then
                theValue += 256
            ElseIf theValue > 255 Then
                theValue -= 256
            End If
            OvIdx += 1
            If OvIdx = 16 Then OvIdx = 0
            XorIdx += 1
            If XorIdx = 9 Then XorIdx = 0
            ' adds new character to beginning of string
            decode = Chr(theValue) + decode
        Next i
    End Function
    ''' <summary>
    ''' Maps the activeDB name to a table. Only "field" gives InfoSafeField; anything else,
    ''' including "" or different case, falls through to InfoSafeCat.
    ''' </summary>
    Public Function lookup_table_name(ByVal temp_db As String) As String
        Dim result As String
        Select Case temp_db
            Case "field" : result = "InfoSafeField"
            Case Else : result = "InfoSafeCat"
        End Select
        Return result
    End Function
    ''' <summary>
    ''' Builds the 16-entry overlay. It starts from the character codes of EDoverlay, then replaces
    ''' the first entries with the password's character codes. With a 5-character password, entries
    ''' 0 to 4 come from the password and 5 to 15 keep the base values. An empty password leaves
    ''' only the base values. Characters past the 16th are ignored.
    ''' </summary>
    Public Sub build_array_overlay(ByVal usePW As String)
        Dim i As Integer
        For i = 0 To UBound(array_overlay) ' build a base overlay array of 16 items
            array_overlay(i) = Asc(Mid(EDoverlay, i + 1, 1))
        Next
        ' overwrite the array values with values from the pw, fill in 16 items if necessary with the base overlay
        For i = 0 To Len(usePW) - 1
            array_overlay(i) = Asc(Mid(usePW, i + 1, 1))
            ' Stops after index 15, so a password longer than 16 characters cannot write past the
            ' array.
            If i = UBound(array_overlay) Then Exit For
        Next
    End Sub
    ''' <summary>
    ''' OleDb binds "?" placeholders by position, not by name. The values must therefore be passed
    ''' in exactly the order their "?" marks appear in the SQL. A Nothing value is bound as ""
    ''' instead.
    ''' </summary>
    Private Sub AddTextParameters(ByVal command As OleDbCommand, ByVal ParamArray values() As String)
        For Each value As String In values
            command.Parameters.AddWithValue("?", If(value, ""))
        Next
    End Sub
    ''' <summary>
    ''' Writes one main record. Label0 and all Label/Value pairs 1 to 11 are encoded, while Key,
    ''' Value0 and Category are stored as given. Because the parameters are ByVal, encoding only
    ''' changes local copies. tempType "add" inserts; any other value updates the row whose Key
    ''' equals tempKey.
    ''' </summary>
    Public Sub save_record(ByVal tempType As String, ByVal tempID As Integer, ByVal tempStatus As Short, ByVal tempKey As String, ByVal tempValue0 As String, ByVal tempCat As String, ByVal tempField0 As String, ByVal tempField1 As String, ByVal tempValue1 As String, ByVal tempField2 As String, ByVal tempValue2 As String, ByVal tempField3 As String, ByVal tempValue3 As String, ByVal tempField4 As String, ByVal tempValue4 As String, ByVal tempField5 As String, ByVal tempValue5 As String, ByVal tempField6 As String, ByVal tempValue6 As String, ByVal tempField7 As String, ByVal tempValue7 As String, ByVal tempField8 As String, ByVal tempValue8 As String, ByVal tempField9 As String, ByVal tempValue9 As String, ByVal tempField10 As String, ByVal tempValue10 As String, ByVal tempField11 As String, ByVal tempValue11 As String)
        Try
            ' frmReady stays False while the save runs, and Finally sets it back to True even when
            ' the save fails.
            frmReady = False
            Dim iResult As Integer
            Dim SaveCommand As OleDbCommand
            Dim cmdText As String
            Dim cmdValues() As String
            ' encode the data that might be private
            tempField0 = encode(tempField0)
            tempField1 = encode(tempField1)
            tempValue1 = encode(tempValue1)
            tempField2 = encode(tempField2)
            tempValue2 = encode(tempValue2)
            tempField3 = encode(tempField3)
            tempValue3 = encode(tempValue3)
            tempField4 = encode(tempField4)
            tempValue4 = encode(tempValue4)
            tempField5 = encode(tempField5)
            tempValue5 = encode(tempValue5)
            tempField6 = encode(tempField6)
            tempValue6 = encode(tempValue6)
            tempField7 = encode(tempField7)
            tempValue7 = encode(tempValue7)
            tempField8 = encode(tempField8)
            tempValue8 = encode(tempValue8)
            tempField9 = encode(tempField9)
            tempValue9 = encode(tempValue9)
            tempField10 = encode(tempField10)
            tempValue10 = encode(tempValue10)
            tempField11 = encode(tempField11)
            tempValue11 = encode(tempValue11)
            ' On a "Win" install the status passed in is ignored and stored as 0.
            If InstallType = "Win" Then tempStatus = 0
            If tempType = "add" Then
                ' REC_ID and REC_STATUS are put into the text as numbers. The other 26 columns are
                ' bound as parameters in the same order as cmdValues below.
                cmdText = "INSERT INTO InfoSafeMain (REC_ID,REC_STATUS,[Key],Value0,Category,Label0,Label1,Value1,Label2,Value2,Label3,Value3,Label4,Value4,Label5,Value5,Label6,Value6,Label7,Value7,Label8,Value8,Label9,Value9,Label10,Value10,Label11,Value11) VALUES (" & tempID & "," & tempStatus & ",?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                cmdValues = New String() {tempKey, tempValue0, tempCat, tempField0, tempField1, tempValue1, tempField2, tempValue2, tempField3, tempValue3, tempField4, tempValue4, tempField5, tempValue5, tempField6, tempValue6, tempField7, tempValue7, tempField8, tempValue8, tempField9, tempValue9, tempField10, tempValue10, tempField11, tempValue11}
            Else
                ' Unlike the insert, REC_STATUS is written here as a quoted value.
                cmdText = "UPDATE InfoSafeMain " & _
                    "SET REC_STATUS='" & tempStatus & _
                    "', [Key]=?" & _
                    ", Value0=?" & _
                    ", Category=?" & _
                    ", Label0=?" & _
                    ", Label1=?" & _
                    ", Value1=?" & _
                    ", Label2=?" & _
                    ", Value2=?" & _
                    ", Label3=?" & _
                    ", Value3=?" & _
                    ", Label4=?" & _
                    ", Value4=?" & _
                    ", Label5=?" & _
                    ", Value5=?" & _
                    ", Label6=?" & _
                    ", Value6=?" & _
                    ", Label7=?" & _
                    ", Value7=?" & _
                    ", Label8=?" & _
                    ", Value8=?" & _
                    ", Label9=?" & _
                    ", Value9=?" & _
                    ", Label10=?" & _
                    ", Value10=?" & _
                    ", Label11=?" & _
                    ", Value11=?" & _
                    " WHERE [Key]=?"
                ' There are 27 values, with tempKey both first and last: once for the SET [Key]
                ' and once for the WHERE. The row is found by its current key, so an update cannot
                ' give a record a different key.
                cmdValues = New String() {tempKey, tempValue0, tempCat, tempField0, tempField1, tempValue1, tempField2, tempValue2, tempField3, tempValue3, tempField4, tempValue4, tempField5, tempValue5, tempField6, tempValue6, tempField7, tempValue7, tempField8, tempValue8, tempField9, tempValue9, tempField10, tempValue10, tempField11, tempValue11, tempKey}
            End If
            SaveCommand = New OleDbCommand(cmdText, con)
            AddTextParameters(SaveCommand, cmdValues)
            iResult = SaveCommand.ExecuteNonQuery()
        Catch ex As Exception
            ShowError(ex, "save_record")
        Finally
            frmReady = True
        End Try
    End Sub
    ''' <summary>
    ''' Adds a key to InfoSafeCatX only if that key is not there yet, so repeated calls never create
    ''' duplicates. An empty key returns before any database access. New rows get REC_ID 0 and
    ''' status 0 on "Win" installs, or 8 otherwise.
    ''' </summary>
    Public Sub save_catx(ByVal tempKey As String)
        Dim oCmd As OleDbCommand
        Dim rs As OleDbDataReader
        Dim cmdText As String
        Dim Status As String
        Dim iResult As Integer
        Dim SaveCommand As OleDbCommand
        Try
            oCmd = New OleDbCommand
            oCmd.Connection = con
            If tempKey = "" Then Exit Sub
            oCmd.CommandText = "SELECT [Key] FROM InfoSafeCatX" & _
            " WHERE [Key]=?"
            AddTextParameters(oCmd, tempKey)
            rs = oCmd.ExecuteReader
            ' The reader is still open while the insert runs, and it is only closed after the
            ' insert.
            If rs.HasRows = False Then
                Status = "0"
                If InstallType <> "Win" Then Status = "8"
                cmdText = "INSERT INTO InfoSafeCatX (REC_ID,REC_STATUS,[Key]) VALUES (0," & Status & ",?)"
                SaveCommand = New OleDbCommand(cmdText, con)
                AddTextParameters(SaveCommand, tempKey)
                iResult = SaveCommand.ExecuteNonQuery()
            End If
            rs.Close()
        Catch ex As Exception
            ' Closes the reader only if it was opened before the failure, then reports the error.
            If Not rs Is Nothing Then rs.Close()
            ShowError(ex, "save_catx")
        End Try
    End Sub
    ''' <summary>
    ''' Saves a field-master row in InfoSafeField. It also sets the shared activeDB to "field",
    ''' which remains set after it returns. It does nothing if either the key or the master is
    ''' empty.
    ''' </summary>
    Public Sub save_master_field(ByVal tempType As String, ByVal tempStatus As Short, ByVal tempKey As String, ByVal tempMaster As String)
        Dim oCmd As OleDbCommand
        Dim cmdText As String
        Dim rs As OleDbDataReader
        Dim Status As String
        Dim iResult As Integer
        Dim SaveCommand As OleDbCommand
        Try
            oCmd = New OleDbCommand
            oCmd.Connection = con
            If tempKey = "" Or tempMaster = "" Then Exit Sub
            activeDB = "field"
            If tempType = "add" Then
                oCmd.CommandText = "SELECT [Key] FROM " & lookup_table_name(activeDB) & _
                " WHERE [Key]=?"
                AddTextParameters(oCmd, tempKey)
                rs = oCmd.ExecuteReader
                ' With "add", an existing key is left completely unchanged, and its Master is not
                ' overwritten. New rows use the same 0 or 8 status rule as save_catx.
                If rs.HasRows = False Then
                    Status = "0"
                    If InstallType <> "Win" Then Status = "8"
                    cmdText = "INSERT INTO " & lookup_table_name(activeDB) & " (REC_ID,REC_STATUS,[Key],[Master]) VALUES (0," & Status & ",?,?)"
                    SaveCommand = New OleDbCommand(cmdText, con)
                    AddTextParameters(SaveCommand, tempKey, tempMaster)
                    iResult = SaveCommand.ExecuteNonQuery()
                End If
                rs.Close()
            Else
                ' Any tempType other than "add" updates the status and Master of the row matching
                ' tempKey. If no row matches, nothing is written and no error is raised.
                cmdText = "UPDATE " & lookup_table_name(activeDB) & " SET REC_STATUS='" & tempStatus & "', [Master]=? WHERE [Key]=?"
                SaveCommand = New OleDbCommand(cmdText, con)
                AddTextParameters(SaveCommand, tempMaster, tempKey)
                iResult = SaveCommand.ExecuteNonQuery()
            End If
        Catch ex As Exception
            If Not rs Is Nothing Then rs.Close()
            ShowError(ex, "save_master_field")
        End Try
    End Sub
    ''' <summary>
    ''' Works like save_master_field but for InfoSafeCat, and also saves the twelve field names
    ''' Field0 to Field11. It sets the shared activeDB to "cat" and does nothing if either the key
    ''' or the master is empty. Unlike save_record, the field values are stored without encoding.
    ''' </summary>
    Public Sub save_master_cat(ByVal tempType As String, ByVal tempStatus As Short, ByVal tempKey As String, ByVal tempMaster As String, ByVal tempF0 As String, ByVal tempF1 As String, ByVal tempF2 As String, ByVal tempF3 As String, ByVal tempF4 As String, ByVal tempF5 As String, ByVal tempF6 As String, ByVal tempF7 As String, ByVal tempF8 As String, ByVal tempF9 As String, ByVal tempF10 As String, ByVal tempF11 As String)
        Dim oCmd As OleDbCommand
        Dim cmdText As String
        Dim rs As OleDbDataReader
        Dim Status As String
        Dim iResult As Integer
        Dim SaveCommand As OleDbCommand
        Try
            oCmd = New OleDbCommand
            oCmd.Connection = con
            If tempKey = "" Or tempMaster = "" Then Exit Sub
            activeDB = "cat"
            If tempType = "add" Then
                oCmd.CommandText = "SELECT [Key] FROM " & lookup_table_name(activeDB) & _
                " WHERE [Key]=?"
                AddTextParameters(oCmd, tempKey)
                rs = oCmd.ExecuteReader
                If rs.HasRows = False Then
                    Status = "0"
                    If InstallType <> "Win" Then Status = "8"
                    cmdText = "INSERT INTO " & lookup_table_name(activeDB) & " (REC_ID,REC_STATUS,[Key],[Master],Field0,Field1,Field2,Field3,Field4,Field5,Field6,Field7,Field8,Field9,Field10,Field11) VALUES (0," & Status & ",?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                    SaveCommand = New OleDbCommand(cmdText, con)
                    ' There are 14 values for 14 placeholders: key, master, then F0 to F11.
                    AddTextParameters(SaveCommand, tempKey, tempMaster, tempF0, tempF1, tempF2, tempF3, tempF4, tempF5, tempF6, tempF7, tempF8, tempF9, tempF10, tempF11)
                    iResult = SaveCommand.ExecuteNonQuery()
                End If
                rs.Close()
            Else
                cmdText = "UPDATE " & lookup_table_name(activeDB) & " SET REC_STATUS='" & tempStatus & "', [Master]=?, [Field0]=?, [Field1]=?, [Field2]=?, [Field3]=?, [Field4]=?, [Field5]=?, [Field6]=?, [Field7]=?, [Field8]=?, [Field9]=?, [Field10]=?, [Field11]=? WHERE [Key]=?"
                SaveCommand = New OleDbCommand(cmdText, con)
                ' Key comes last here because the WHERE clause follows the 13 SET placeholders.
                AddTextParameters(SaveCommand, tempMaster, tempF0, tempF1, tempF2, tempF3, tempF4, tempF5, tempF6, tempF7, tempF8, tempF9, tempF10, tempF11, tempKey)
                iResult = SaveCommand.ExecuteNonQuery()
            End If
        Catch ex As Exception
            If Not rs Is Nothing Then rs.Close()
            ShowError(ex, "save_master_cat")
        End Try
    End Sub
    ''' <summary>
    ''' Builds plain text from the main form's current contents. The first line is "Category: " plus
    ''' the category, followed by label, space and value for fields 0 to 11, each line ending in CR.
    ''' If reading a control fails, Finally still returns the lines built so far.
    ''' </summary>
    Public Function CopyClipText() As String
        Dim tempString As String = ""
        Try
            tempString = "Category: " & MainForm.cboCat.Text & CR
            tempString = tempString & MainForm.cboField0.Text & " " & MainForm.txtValue0.Text & CR
            tempString = tempString & MainForm.cboField1.Text & " " & MainForm.txtValue1.Text & CR
            tempString = tempString & MainForm.cboField2.Text & " " & MainForm.txtValue2.Text & CR
            tempString = tempString & MainForm.cboField3.Text & " " & MainForm.txtValue3.Text & CR
            tempString = tempString & MainForm.cboField4.Text & " " & MainForm.txtValue4.Text & CR
            tempString = tempString & MainForm.cboField5.Text & " " & MainForm.txtValue5.Text & CR
            tempString = tempString & MainForm.cboField6.Text & " " & MainForm.txtValue6.Text & CR
            tempString = tempString & MainForm.cboField7.Text & " " & MainForm.txtValue7.Text & CR
            tempString = tempString & MainForm.cboField8.Text & " " & MainForm.txtValue8.Text & CR
            tempString = tempString & MainForm.cboField9.Text & " " & MainForm.txtValue9.Text & CR
            tempString = tempString & MainForm.cboField10.Text & " " & MainForm.txtValue10.Text & CR
            tempString = tempString & MainForm.cboField11.Text & " " & MainForm.txtValue11.Text & CR
        Catch ex As Exception
            ShowError(ex, "CopyClipText")
        Finally
            CopyClipText = tempString
        End Try
    End Function
    ''' <summary>
    ''' Fills rows 0 to 41 of DBFields. Row 0 holds "25" in all three columns. Row 1 is Value0, row
    ''' 2 Category and row 3 Label0, and rows 4 to 41 pair Label and Value for fields 2 to 20.
    ''' Column 0 is the display name, column 1 the database column name, and column 2 a size stored
    ''' as text. Rows 42 and column index 3 are not set here.
    ''' </summary>
    Public Sub LoadFieldsArray()
        DBFields(0, 0) = "25"
        DBFields(0, 1) = "25"
        DBFields(0, 2) = "25"
        DBFields(1, 0) = "Field 1 Data"
        DBFields(1, 1) = "Value0"
        DBFields(1, 2) = "220"
        DBFields(2, 0) = "Category"
        DBFields(2, 1) = "Category"
        ' Integer constants are turned into text on assignment, so this stores "25"; the
        ' maxFieldLength rows likewise store "15".
        DBFields(2, 2) = maxCatLength
        DBFields(3, 0) = "Field 1 Label"
        DBFields(3, 1) = "Label0"
        DBFields(3, 2) = "100"
        DBFields(4, 0) = "Field 2 Label"
        DBFields(4, 1) = "Label1"
        DBFields(4, 2) = maxFieldLength
        DBFields(5, 0) = "Field 2 Data"
        DBFields(5, 1) = "Value1"
        DBFields(5, 2) = "220"
        DBFields(6, 0) = "Field 3 Label"
        DBFields(6, 1) = "Label2"
        DBFields(6, 2) = maxFieldLength
        DBFields(7, 0) = "Field 3 Data"
        DBFields(7, 1) = "Value2"
        DBFields(7, 2) = "220"
        DBFields(8, 0) = "Field 4 Label"
        DBFields(8, 1) = "Label3"
        DBFields(8, 2) = maxFieldLength
        DBFields(9, 0) = "Field 4 Data"
        DBFields(9, 1) = "Value3"
        DBFields(9, 2) = "220"
        DBFields(10, 0) = "Field 5 Label"
        DBFields(10, 1) = "Label4"
        DBFields(10, 2) = maxFieldLength
        DBFields(11, 0) = "Field 5 Data"
        DBFields(11, 1) = "Value4"
        DBFields(11, 2) = "220"
        DBFields(12, 0) = "Field 6 Label"
        DBFields(12, 1) = "Label5"
        DBFields(12, 2) = maxFieldLength
        DBFields(13, 0) = "Field 6 Data"
        DBFields(13, 1) = "Value5"
        DBFields(13, 2) = "220"
        DBFields(14, 0) = "Field 7 Label"
        DBFields(14, 1) = "Label6"
        DBFields(14, 2) = maxFieldLength
        DBFields(15, 0) = "Field 7 Data"
        DBFields(15, 1) = "Value6"
        DBFields(15, 2) = "220"
        DBFields(16, 0) = "Field 8 Label"
        DBFields(16, 1) = "Label7"
        DBFields(16, 2) = maxFieldLength
        DBFields(17, 0) = "Field 8 Data"
        DBFields(17, 1) = "Value7"
        DBFields(17, 2) = "220"
        DBFields(18, 0) = "Field 9 Label"
        DBFields(18, 1) = "Label8"
        DBFields(18, 2) = maxFieldLength
        DBFields(19, 0) = "Field 9 Data"
        DBFields(19, 1) = "Value8"
        DBFields(19, 2) = "220"
        DBFields(20, 0) = "Field 10 Label"
        DBFields(20, 1) = "Label9"
        DBFields(20, 2) = maxFieldLength
        DBFields(21, 0) = "Field 10 Data"
        DBFields(21, 1) = "Value9"
        ' Value9 to Value11 are given "4000", while the other data columns here get "220".
        DBFields(21, 2) = "4000"
        DBFields(22, 0) = "Field 11 Label"
        DBFields(22, 1) = "Label10"
        DBFields(22, 2) = maxFieldLength
        DBFields(23, 0) = "Field 11 Data"
        DBFields(23, 1) = "Value10"
        DBFields(23, 2) = "4000"
        DBFields(24, 0) = "Field 12 Label"
        DBFields(24, 1) = "Label11"
        DBFields(24, 2) = maxFieldLength
        DBFields(25, 0) = "Field 12 Data"
        DBFields(25, 1) = "Value11"
        DBFields(25, 2) = "4000"
        DBFields(26, 0) = "Field 13 Label"
        DBFields(26, 1) = "Label12"
        DBFields(26, 2) = maxFieldLength
        DBFields(27, 0) = "Field 13 Data"
        DBFields(27, 1) = "Value12"
        DBFields(27, 2) = "220"
        DBFields(28, 0) = "Field 14 Label"
        DBFields(28, 1) = "Label13"
        DBFields(28, 2) = maxFieldLength
        DBFields(29, 0) = "Field 14 Data"
        DBFields(29, 1) = "Value13"
        DBFields(29, 2) = "220"
        DBFields(30, 0) = "Field 15 Label"
        DBFields(30, 1) = "Label14"
        DBFields(30, 2) = maxFieldLength
        DBFields(31, 0) = "Field 15 Data"
        DBFields(31, 1) = "Value14"
        DBFields(31, 2) = "220"
        DBFields(32, 0) = "Field 16 Label"
        DBFields(32, 1) = "Label15"
        DBFields(32, 2) = maxFieldLength
        DBFields(33, 0) = "Field 16 Data"
        DBFields(33, 1) = "Value15"
        DBFields(33, 2) = "220"
        DBFields(34, 0) = "Field 17 Label"
        DBFields(34, 1) = "Label16"
        DBFields(34, 2) = maxFieldLength
        DBFields(35, 0) = "Field 17 Data"
        DBFields(35, 1) = "Value16"
        DBFields(35, 2) = "220"
        DBFields(36, 0) = "Field 18 Label"
        DBFields(36, 1) = "Label17"
        DBFields(36, 2) = maxFieldLength
        DBFields(37, 0) = "Field 18 Data"
        DBFields(37, 1) = "Value17"
        DBFields(37, 2) = "220"
        DBFields(38, 0) = "Field 19 Label"
        DBFields(38, 1) = "Label18"
        DBFields(38, 2) = maxFieldLength
        DBFields(39, 0) = "Field 19 Data"
        DBFields(39, 1) = "Value18"
        DBFields(39, 2) = "220"
        DBFields(40, 0) = "Field 20 Label"
        DBFields(40, 1) = "Label19"
        DBFields(40, 2) = maxFieldLength
        DBFields(41, 0) = "Field 20 Data"
        DBFields(41, 1) = "Value19"
        DBFields(41, 2) = "220"
    End Sub
    ''' <summary>
    ''' Makes a key by removing every "*" and "'" and lowercasing the rest. For example, "Bob's
    ''' *Bank*" becomes "bobs bank". Two titles that differ only in case or in these two characters
    ''' produce the same key.
    ''' </summary>
    Public Function CreateKey(ByRef title As String) As String
        Return LCase(Replace(Replace(title, "*", "", 1, -1, CompareMethod.Text), "'", "", 1, -1, CompareMethod.Text))
    End Function

End Module
