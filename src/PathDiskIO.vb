' Saves the link table shown in MainWindow's DataGridView4 as a comma-separated file at
' PathDatabaseName, and splits such lines back into fields. writePathFile first copies the current
' file to a _Backup file beside it and deletes the original. It then writes one header line from
' the grid's column headers and one line per data row, in the fixed column order 1 to 33. Most
' cells pass through CsvField, and CsvFields reads that quoting back, so a field quoted on write
' returns as a single value. The header and data loops both depend on the same column positions,
' so the two must change together.
Imports System.IO

Module PathDiskIO


    ''' <summary>
    ''' Writes the whole grid over the file at PathDatabaseName, then shows message on success or
    ''' the exception's text on failure; nothing is returned to the caller.
    ''' </summary>
    Public Sub writePathFile(ByVal message As String)
        Dim backupFile As String = ""
        ' Example: C:\Links\plan.csv gives C:\Links\plan_Backup.csv, and PLAN.CSV gives
        ' PLAN_Backup.CSV, so the backup never takes the table's own name.
        backupFile = Path.ChangeExtension(PathDatabaseName, Nothing) & "_Backup" & Path.GetExtension(PathDatabaseName)
        ' Declared outside the Try so the Finally block can still reach and close it when an
        ' exception is thrown before or during writing.
        Dim writer As StreamWriter = Nothing
        Try

            ' File.Copy without an overwrite flag throws when the target exists, so the old backup
            ' has to be deleted before the new copy is made. A backup is replaced only when there
            ' is a table to copy over it.
            If File.Exists(backupFile) AndAlso File.Exists(PathDatabaseName) Then
                File.Delete(backupFile)
                File.Copy(PathDatabaseName, backupFile)
            ElseIf File.Exists(PathDatabaseName) Then
                File.Copy(PathDatabaseName, backupFile)
            End If
            ' The table is removed before the new writer opens it, so from here until the last
            ' line is written the _Backup copy is the only complete earlier version; a failure
            ' inside the loop leaves a partial table beside that backup.
            If File.Exists(PathDatabaseName) Then
                File.Delete(PathDatabaseName)
            End If

            ' A StreamWriter given only a path creates the file and writes UTF-8 text without a
            ' byte-order mark.
            writer = New StreamWriter(PathDatabaseName)

            ' The header takes each column's header text starting at column 1, so column 0 of the
            ' grid is never written; header text is written as it stands, without CsvField, so a
            ' header should not itself contain a comma.
            Dim Map As String = MainWindow.DataGridView4.Columns(1).HeaderText
            Dim SiteIDA As String = MainWindow.DataGridView4.Columns(2).HeaderText
            Dim SiteAName As String = MainWindow.DataGridView4.Columns(3).HeaderText
            Dim RCA As String = MainWindow.DataGridView4.Columns(4).HeaderText
            Dim SiteIDB As String = MainWindow.DataGridView4.Columns(5).HeaderText
            Dim SiteBName As String = MainWindow.DataGridView4.Columns(6).HeaderText
            Dim RCB As String = MainWindow.DataGridView4.Columns(7).HeaderText
            Dim RadioType As String = MainWindow.DataGridView4.Columns(8).HeaderText
            Dim Manufacture As String = MainWindow.DataGridView4.Columns(9).HeaderText
            Dim Model As String = MainWindow.DataGridView4.Columns(10).HeaderText
            Dim TXFreq As String = MainWindow.DataGridView4.Columns(11).HeaderText
            Dim RXFreq As String = MainWindow.DataGridView4.Columns(12).HeaderText
            Dim TXChannel As String = MainWindow.DataGridView4.Columns(13).HeaderText
            Dim RXChannel As String = MainWindow.DataGridView4.Columns(14).HeaderText
            Dim Bandwidth As String = MainWindow.DataGridView4.Columns(15).HeaderText
            Dim ModulationType As String = MainWindow.DataGridView4.Columns(16).HeaderText
            Dim DuplexSpacing As String = MainWindow.DataGridView4.Columns(17).HeaderText
            Dim ReceiverSensitivity As String = MainWindow.DataGridView4.Columns(18).HeaderText
            Dim FadeMargin As String = MainWindow.DataGridView4.Columns(19).HeaderText
            Dim PolH As String = MainWindow.DataGridView4.Columns(20).HeaderText
            Dim PolV As String = MainWindow.DataGridView4.Columns(21).HeaderText
            Dim ATPC As String = MainWindow.DataGridView4.Columns(22).HeaderText
            Dim TargetRSL As String = MainWindow.DataGridView4.Columns(23).HeaderText
            Dim RadioATXPower As String = MainWindow.DataGridView4.Columns(24).HeaderText
            Dim RadioAAntGain As String = MainWindow.DataGridView4.Columns(25).HeaderText
            Dim RadioAAntType As String = MainWindow.DataGridView4.Columns(26).HeaderText
            Dim RadioAAntSize As String = MainWindow.DataGridView4.Columns(27).HeaderText
            Dim RadioACableLoss As String = MainWindow.DataGridView4.Columns(28).HeaderText
            Dim RadioBTXPower As String = MainWindow.DataGridView4.Columns(29).HeaderText
            Dim RadioBAntGain As String = MainWindow.DataGridView4.Columns(30).HeaderText
            Dim RadioBAntType As String = MainWindow.DataGridView4.Columns(31).HeaderText
            Dim RadioBAntSize As String = MainWindow.DataGridView4.Columns(32).HeaderText
            Dim RadioBCableLoss As String = MainWindow.DataGridView4.Columns(33).HeaderText

            ' Fields are joined with commas. A cell whose text holds a comma or a quote is written
            ' quoted by CsvField, so it stays one field when the file is read back.
            writer.Write(Map)
            ' The header fields go out in the same order the data loop uses, and the last one is
            ' ended with WriteLine so each record sits on its own line.
            writer.Write(",")
            writer.Write(SiteIDA)
            writer.Write(",")
            writer.Write(SiteAName)
            writer.Write(",")
            writer.Write(RCA)
            writer.Write(",")
            writer.Write(SiteIDB)
            writer.Write(",")
            writer.Write(SiteBName)
            writer.Write(",")
            writer.Write(RCB)
            writer.Write(",")
            writer.Write(RadioType)
            writer.Write(",")
            writer.Write(Manufacture)
            writer.Write(",")
            writer.Write(Model)
            writer.Write(",")
            writer.Write(TXFreq)
            writer.Write(",")
            writer.Write(RXFreq)
            writer.Write(",")
            writer.Write(TXChannel)
            writer.Write(",")
            writer.Write(RXChannel)
            writer.Write(",")
            writer.Write(Bandwidth)
            writer.Write(",")
            writer.Write(ModulationType)
            writer.Write(",")
            writer.Write(DuplexSpacing)
            writer.Write(",")
            writer.Write(ReceiverSensitivity)
            writer.Write(",")
            writer.Write(FadeMargin)
            writer.Write(",")
            writer.Write(PolH)
            writer.Write(",")
            writer.Write(PolV)
            writer.Write(",")
            writer.Write(ATPC)
            writer.Write(",")
            writer.Write(TargetRSL)
            writer.Write(",")
            writer.Write(RadioATXPower)
            writer.Write(",")
            writer.Write(RadioAAntGain)
            writer.Write(",")
            writer.Write(RadioAAntType)
            writer.Write(",")
            writer.Write(RadioAAntSize)
            writer.Write(",")
            writer.Write(RadioACableLoss)
            writer.Write(",")
            writer.Write(RadioBTXPower)
            writer.Write(",")
            writer.Write(RadioBAntGain)
            writer.Write(",")
            writer.Write(RadioBAntType)
            writer.Write(",")
            writer.Write(RadioBAntSize)
            writer.Write(",")
            writer.WriteLine(RadioBCableLoss)

            ' Rows run from 0 to RowCount - 2, so the grid's last row is left out; in a grid that
            ' lets users add rows, that last row is the empty new-row entry. With 5 rows, rows 0
            ' to 3 are written, and with 1 or 0 rows only the header line is saved.
            For i As Integer = 0 To (MainWindow.DataGridView4.RowCount - 2)
                ' The first field of every data row is the constant "F"; the value held in column
                ' 1 is not read.
                Map = "F"
                ' Cell values are converted to String by CsvField. A cell whose value is Nothing
                ' becomes an empty field.
                SiteIDA = CsvField(MainWindow.DataGridView4.Item(2, i).Value)
                SiteAName = CsvField(MainWindow.DataGridView4.Item(3, i).Value)
                RCA = CsvField(MainWindow.DataGridView4.Item(4, i).Value)
                SiteIDB = CsvField(MainWindow.DataGridView4.Item(5, i).Value)
                SiteBName = CsvField(MainWindow.DataGridView4.Item(6, i).Value)
                RCB = CsvField(MainWindow.DataGridView4.Item(7, i).Value)
                RadioType = CsvField(MainWindow.DataGridView4.Item(8, i).Value)
                Manufacture = CsvField(MainWindow.DataGridView4.Item(9, i).Value)
                Model = CsvField(MainWindow.DataGridView4.Item(10, i).Value)
                TXFreq = CsvField(MainWindow.DataGridView4.Item(11, i).Value)
                RXFreq = CsvField(MainWindow.DataGridView4.Item(12, i).Value)
                TXChannel = CsvField(MainWindow.DataGridView4.Item(13, i).Value)
                RXChannel = CsvField(MainWindow.DataGridView4.Item(14, i).Value)
                Bandwidth = CsvField(MainWindow.DataGridView4.Item(15, i).Value)
                ModulationType = CsvField(MainWindow.DataGridView4.Item(16, i).Value)
                DuplexSpacing = CsvField(MainWindow.DataGridView4.Item(17, i).Value)
                ReceiverSensitivity = CsvField(MainWindow.DataGridView4.Item(18, i).Value)
                FadeMargin = CsvField(MainWindow.DataGridView4.Item(19, i).Value)
                ' The three flag columns are looked up by name, while the header took positions
                ' 20, 21 and 22, so the columns named PolH, PolV and ATPC must sit at those
                ' positions for header and data to line up. A cell equal to True is written as
                ' "T", any other value as "F".
                If MainWindow.DataGridView4.Item("PolH", i).Value = True Then
                    PolH = "T"
                Else
                    PolH = "F"
                End If
                If MainWindow.DataGridView4.Item("PolV", i).Value = True Then
                    PolV = "T"
                Else
                    PolV = "F"
                End If
                If MainWindow.DataGridView4.Item("ATPC", i).Value = True Then
                    ATPC = "T"
                Else
                    ATPC = "F"
                End If
                ' From here the columns are read by index again, up to 33, matching the header's
                ' order one for one.
                TargetRSL = CsvField(MainWindow.DataGridView4.Item(23, i).Value)
                RadioATXPower = CsvField(MainWindow.DataGridView4.Item(24, i).Value)
                RadioAAntGain = CsvField(MainWindow.DataGridView4.Item(25, i).Value)
                RadioAAntType = CsvField(MainWindow.DataGridView4.Item(26, i).Value)
                RadioAAntSize = CsvField(MainWindow.DataGridView4.Item(27, i).Value)
                RadioACableLoss = CsvField(MainWindow.DataGridView4.Item(28, i).Value)
                RadioBTXPower = CsvField(MainWindow.DataGridView4.Item(29, i).Value)
                RadioBAntGain = CsvField(MainWindow.DataGridView4.Item(30, i).Value)
                RadioBAntType = CsvField(MainWindow.DataGridView4.Item(31, i).Value)
                RadioBAntSize = CsvField(MainWindow.DataGridView4.Item(32, i).Value)
                RadioBCableLoss = CsvField(MainWindow.DataGridView4.Item(33, i).Value)
                writer.Write(Map)
                writer.Write(",")
                writer.Write(SiteIDA)
                writer.Write(",")
                writer.Write(SiteAName)
                writer.Write(",")
                writer.Write(RCA)
                writer.Write(",")
                writer.Write(SiteIDB)
                writer.Write(",")
                writer.Write(SiteBName)
                writer.Write(",")
                writer.Write(RCB)
                writer.Write(",")
                writer.Write(RadioType)
                writer.Write(",")
                writer.Write(Manufacture)
                writer.Write(",")
                writer.Write(Model)
                writer.Write(",")
                writer.Write(TXFreq)
                writer.Write(",")
                writer.Write(RXFreq)
                writer.Write(",")
                writer.Write(TXChannel)
                writer.Write(",")
                writer.Write(RXChannel)
                writer.Write(",")
                writer.Write(Bandwidth)
                writer.Write(",")
                writer.Write(ModulationType)
                writer.Write(",")
                writer.Write(DuplexSpacing)
                writer.Write(",")
                writer.Write(ReceiverSensitivity)
                writer.Write(",")
                writer.Write(FadeMargin)
                writer.Write(",")
                writer.Write(PolH)
                writer.Write(",")
                writer.Write(PolV)
                writer.Write(",")
                writer.Write(ATPC)
                writer.Write(",")
                writer.Write(TargetRSL)
                writer.Write(",")
                writer.Write(RadioATXPower)
                writer.Write(",")
                writer.Write(RadioAAntGain)
                writer.Write(",")
                writer.Write(RadioAAntType)
                writer.Write(",")
                writer.Write(RadioAAntSize)
                writer.Write(",")
                writer.Write(RadioACableLoss)
                writer.Write(",")
                writer.Write(RadioBTXPower)
                writer.Write(",")
                writer.Write(RadioBAntGain)
                writer.Write(",")
                writer.Write(RadioBAntType)
                writer.Write(",")
                writer.Write(RadioBAntSize)
                writer.Write(",")
                writer.WriteLine(RadioBCableLoss)
            Next

            ' Closing before the message flushes the buffered text to disk, so the file is
            ' complete when the user sees the success message; the second Close in Finally then
            ' has no further effect.
            writer.Close()
            MessageBox.Show(message)
        Catch e As Exception
            ' The exception is shown and not rethrown, so the caller gets no error back and cannot
            ' tell a failed save from a finished one.
            MessageBox.Show(e.Message)
        Finally
            ' A failure part-way still closes the file, with the lines written so far.
            If writer IsNot Nothing Then writer.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A value as one field of a CSV line: text that holds a comma (a name, a comment, or a number
    ''' in a culture that writes a decimal comma) or a quote is put in quotes, its quotes doubled.
    ''' </summary>
    Public Function CsvField(value As Object) As String
        ' Appending "" turns a Nothing result from CStr into an empty string before Contains is
        ' called on it below.
        Dim text As String = CStr(value) & ""
        ' Example: the text 12,5 is written as "12,5" with its quotes, and the text say "hi"
        ' becomes "say ""hi""", each inner quote doubled inside the outer pair; text with neither
        ' character, such as 440, is returned unchanged.
        If text.Contains(",") Or text.Contains("""") Then text = """" & text.Replace("""", """""") & """"
        Return text
    End Function

    ''' <summary>The fields of one CSV line as CsvField writes them: a quoted field is one value.</summary>
    Public Function CsvFields(line As String) As String()
        ' The line is wrapped in a StringReader so TextFieldParser, which reads from a reader, can
        ' split a single line held in memory.
        Using parser As New FileIO.TextFieldParser(New StringReader(line))
            parser.SetDelimiters(",")
            ' With quote handling on, a quoted field keeps its commas and a doubled quote reads as
            ' one quote, undoing CsvField; for example F,"12,5",x gives the three fields F, 12,5
            ' and x.
            parser.HasFieldsEnclosedInQuotes = True
            ' Leading and trailing spaces are kept, so a value such as " A" reads back exactly as
            ' CsvField wrote it.
            parser.TrimWhiteSpace = False
            ' Only the first record is read; text after a line break outside quotes is ignored.
            Return parser.ReadFields()
        End Using
    End Function

End Module
