Imports System.IO

Module PathDiskIO


    ''' <summary>
    ''' Saves the link table in DataGridView4 to the file named by PathDatabaseName, backing up the
    ''' previous file first. The message is shown only after the whole file has been written and
    ''' closed.
    ''' </summary>
    Public Sub writePathFile(ByVal message As String)
        Dim strSaveString As String = ""
        ' Example: C:\Links\plan.csv gives C:\Links\plan_Backup.csv, and PLAN.CSV gives
        ' PLAN_Backup.CSV, so the backup never takes the table's own name.
        strSaveString = Path.ChangeExtension(PathDatabaseName, Nothing) & "_Backup" & Path.GetExtension(PathDatabaseName)
        Dim writer As StreamWriter = Nothing
        Try

            ' File.Copy without an overwrite flag throws when the target exists, so the old backup
            ' has to be deleted before the new copy is made. A backup is replaced only when there
            ' is a table to copy over it.
            If File.Exists(strSaveString) AndAlso File.Exists(PathDatabaseName) Then
                File.Delete(strSaveString)
                File.Copy(PathDatabaseName, strSaveString)
            ElseIf File.Exists(PathDatabaseName) Then
                File.Copy(PathDatabaseName, strSaveString)
            End If
            ' From here on, the previous table exists only in the backup until the new file is
            ' complete.
            If File.Exists(PathDatabaseName) Then
                File.Delete(PathDatabaseName)
            End If

            writer = New StreamWriter(PathDatabaseName)

            ' The header line comes from the header texts of columns 1 to 33; column 0 is never
            ' written. The row loop reads the same indexes, so both lists must follow the grid's
            ' column order.
            Dim SiteName As String = MainWindow.DataGridView4.Columns(1).HeaderText
            Dim Band As String = MainWindow.DataGridView4.Columns(2).HeaderText
            Dim AB1ID As String = MainWindow.DataGridView4.Columns(3).HeaderText
            Dim AAzimuth As String = MainWindow.DataGridView4.Columns(4).HeaderText
            Dim AHAGL As String = MainWindow.DataGridView4.Columns(5).HeaderText
            Dim AER As String = MainWindow.DataGridView4.Columns(6).HeaderText
            Dim BB1ID As String = MainWindow.DataGridView4.Columns(7).HeaderText
            Dim BAzimuth As String = MainWindow.DataGridView4.Columns(8).HeaderText
            Dim BHAGL As String = MainWindow.DataGridView4.Columns(9).HeaderText
            Dim BER As String = MainWindow.DataGridView4.Columns(10).HeaderText
            Dim ArbAng As String = MainWindow.DataGridView4.Columns(11).HeaderText
            Dim BrbAng As String = MainWindow.DataGridView4.Columns(12).HeaderText
            Dim Mfg As String = MainWindow.DataGridView4.Columns(13).HeaderText
            Dim Model As String = MainWindow.DataGridView4.Columns(14).HeaderText
            Dim Capacity As String = MainWindow.DataGridView4.Columns(15).HeaderText
            Dim AARC As String = MainWindow.DataGridView4.Columns(16).HeaderText
            Dim BARC As String = MainWindow.DataGridView4.Columns(17).HeaderText
            Dim ATxFreq As String = MainWindow.DataGridView4.Columns(18).HeaderText
            Dim BTxFreq As String = MainWindow.DataGridView4.Columns(19).HeaderText
            Dim PolH As String = MainWindow.DataGridView4.Columns(20).HeaderText
            Dim PolV As String = MainWindow.DataGridView4.Columns(21).HeaderText
            Dim ATPC As String = MainWindow.DataGridView4.Columns(22).HeaderText
            Dim ModType As String = MainWindow.DataGridView4.Columns(23).HeaderText
            Dim Portgrp As String = MainWindow.DataGridView4.Columns(24).HeaderText
            Dim Device As String = MainWindow.DataGridView4.Columns(25).HeaderText
            Dim AntID As String = MainWindow.DataGridView4.Columns(26).HeaderText
            Dim TXPow As String = MainWindow.DataGridView4.Columns(27).HeaderText
            Dim BAATPC As String = MainWindow.DataGridView4.Columns(28).HeaderText
            Dim ABWDTH As String = MainWindow.DataGridView4.Columns(29).HeaderText
            Dim TargetRSL As String = MainWindow.DataGridView4.Columns(30).HeaderText
            Dim TXMask As String = MainWindow.DataGridView4.Columns(31).HeaderText
            Dim EBMask As String = MainWindow.DataGridView4.Columns(32).HeaderText
            Dim Comment As String = MainWindow.DataGridView4.Columns(33).HeaderText

            ' Fields are joined with commas. A cell whose text holds a comma or a quote is written
            ' quoted by CsvField, so it stays one field when the file is read back.
            writer.Write(SiteName)
            writer.Write(",")
            writer.Write(Band)
            writer.Write(",")
            writer.Write(AB1ID)
            writer.Write(",")
            writer.Write(AAzimuth)
            writer.Write(",")
            writer.Write(AHAGL)
            writer.Write(",")
            writer.Write(AER)
            writer.Write(",")
            writer.Write(BB1ID)
            writer.Write(",")
            writer.Write(BAzimuth)
            writer.Write(",")
            writer.Write(BHAGL)
            writer.Write(",")
            writer.Write(BER)
            writer.Write(",")
            writer.Write(ArbAng)
            writer.Write(",")
            writer.Write(BrbAng)
            writer.Write(",")
            writer.Write(Mfg)
            writer.Write(",")
            writer.Write(Model)
            writer.Write(",")
            writer.Write(Capacity)
            writer.Write(",")
            writer.Write(AARC)
            writer.Write(",")
            writer.Write(BARC)
            writer.Write(",")
            writer.Write(ATxFreq)
            writer.Write(",")
            writer.Write(BTxFreq)
            writer.Write(",")
            writer.Write(PolH)
            writer.Write(",")
            writer.Write(PolV)
            writer.Write(",")
            writer.Write(ATPC)
            writer.Write(",")
            writer.Write(ModType)
            writer.Write(",")
            writer.Write(Portgrp)
            writer.Write(",")
            writer.Write(Device)
            writer.Write(",")
            writer.Write(AntID)
            writer.Write(",")
            writer.Write(TXPow)
            writer.Write(",")
            writer.Write(BAATPC)
            writer.Write(",")
            writer.Write(ABWDTH)
            writer.Write(",")
            writer.Write(TargetRSL)
            writer.Write(",")
            writer.Write(TXMask)
            writer.Write(",")
            writer.Write(EBMask)
            writer.Write(",")
            writer.WriteLine(Comment)

            ' The last grid row is never written. A grid with zero or one rows produces a file
            ' that holds only the header line.
            For i As Integer = 0 To (MainWindow.DataGridView4.RowCount - 2)
                ' The first field of every data row is always "F", whatever column 1 holds.
                SiteName = "F"
                ' Cell values are converted to String by CsvField. A cell whose value is Nothing
                ' becomes an empty field.
                Band = CsvField(MainWindow.DataGridView4.Item(2, i).Value)
                AB1ID = CsvField(MainWindow.DataGridView4.Item(3, i).Value)
                AAzimuth = CsvField(MainWindow.DataGridView4.Item(4, i).Value)
                AHAGL = CsvField(MainWindow.DataGridView4.Item(5, i).Value)
                AER = CsvField(MainWindow.DataGridView4.Item(6, i).Value)
                BB1ID = CsvField(MainWindow.DataGridView4.Item(7, i).Value)
                BAzimuth = CsvField(MainWindow.DataGridView4.Item(8, i).Value)
                BHAGL = CsvField(MainWindow.DataGridView4.Item(9, i).Value)
                BER = CsvField(MainWindow.DataGridView4.Item(10, i).Value)
                ArbAng = CsvField(MainWindow.DataGridView4.Item(11, i).Value)
                BrbAng = CsvField(MainWindow.DataGridView4.Item(12, i).Value)
                Mfg = CsvField(MainWindow.DataGridView4.Item(13, i).Value)
                Model = CsvField(MainWindow.DataGridView4.Item(14, i).Value)
                Capacity = CsvField(MainWindow.DataGridView4.Item(15, i).Value)
                AARC = CsvField(MainWindow.DataGridView4.Item(16, i).Value)
                BARC = CsvField(MainWindow.DataGridView4.Item(17, i).Value)
                ATxFreq = CsvField(MainWindow.DataGridView4.Item(18, i).Value)
                BTxFreq = CsvField(MainWindow.DataGridView4.Item(19, i).Value)
                ' These three columns are looked up by name, not by index, so the grid must keep
                ' columns named PolH, PolV and ATPC. An empty cell compares as False and is
                ' written as "F".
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
                ModType = CsvField(MainWindow.DataGridView4.Item(23, i).Value)
                Portgrp = CsvField(MainWindow.DataGridView4.Item(24, i).Value)
                Device = CsvField(MainWindow.DataGridView4.Item(25, i).Value)
                AntID = CsvField(MainWindow.DataGridView4.Item(26, i).Value)
                TXPow = CsvField(MainWindow.DataGridView4.Item(27, i).Value)
                BAATPC = CsvField(MainWindow.DataGridView4.Item(28, i).Value)
                ABWDTH = CsvField(MainWindow.DataGridView4.Item(29, i).Value)
                TargetRSL = CsvField(MainWindow.DataGridView4.Item(30, i).Value)
                TXMask = CsvField(MainWindow.DataGridView4.Item(31, i).Value)
                EBMask = CsvField(MainWindow.DataGridView4.Item(32, i).Value)
                Comment = CsvField(MainWindow.DataGridView4.Item(33, i).Value)
                writer.Write(SiteName)
                writer.Write(",")
                writer.Write(Band)
                writer.Write(",")
                writer.Write(AB1ID)
                writer.Write(",")
                writer.Write(AAzimuth)
                writer.Write(",")
                writer.Write(AHAGL)
                writer.Write(",")
                writer.Write(AER)
                writer.Write(",")
                writer.Write(BB1ID)
                writer.Write(",")
                writer.Write(BAzimuth)
                writer.Write(",")
                writer.Write(BHAGL)
                writer.Write(",")
                writer.Write(BER)
                writer.Write(",")
                writer.Write(ArbAng)
                writer.Write(",")
                writer.Write(BrbAng)
                writer.Write(",")
                writer.Write(Mfg)
                writer.Write(",")
                writer.Write(Model)
                writer.Write(",")
                writer.Write(Capacity)
                writer.Write(",")
                writer.Write(AARC)
                writer.Write(",")
                writer.Write(BARC)
                writer.Write(",")
                writer.Write(ATxFreq)
                writer.Write(",")
                writer.Write(BTxFreq)
                writer.Write(",")
                writer.Write(PolH)
                writer.Write(",")
                writer.Write(PolV)
                writer.Write(",")
                writer.Write(ATPC)
                writer.Write(",")
                writer.Write(ModType)
                writer.Write(",")
                writer.Write(Portgrp)
                writer.Write(",")
                writer.Write(Device)
                writer.Write(",")
                writer.Write(AntID)
                writer.Write(",")
                writer.Write(TXPow)
                writer.Write(",")
                writer.Write(BAATPC)
                writer.Write(",")
                writer.Write(ABWDTH)
                writer.Write(",")
                writer.Write(TargetRSL)
                writer.Write(",")
                writer.Write(TXMask)
                writer.Write(",")
                writer.Write(EBMask)
                writer.Write(",")
                writer.WriteLine(Comment)
            Next

            ' Close flushes the buffered text to disk, so the success message is shown only after
            ' the file is complete.
            writer.Close()
            MessageBox.Show(message)
        Catch e As Exception
            ' Every failure is reported only as a message box and is not rethrown. If it happens
            ' after the old table was deleted, the backup file holds the previous contents.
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
        Dim text As String = CStr(value) & ""
        If text.Contains(",") Or text.Contains("""") Then text = """" & text.Replace("""", """""") & """"
        Return text
    End Function

    ''' <summary>The fields of one CSV line as CsvField writes them: a quoted field is one value.</summary>
    Public Function CsvFields(line As String) As String()
        Using parser As New FileIO.TextFieldParser(New StringReader(line))
            parser.SetDelimiters(",")
            parser.HasFieldsEnclosedInQuotes = True
            parser.TrimWhiteSpace = False
            Return parser.ReadFields()
        End Using
    End Function

End Module
