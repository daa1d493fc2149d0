''' <summary>
''' Loads patch files picked by the user and lists the 20 fixed-size slots of each: the first menu
''' handler fills ListView1 and the second fills ListView2. Each handler gets a path from ChooseFile
''' and checks the "V.01" magic. It stores the path and the null-terminated string at offset 0 in
''' form fields, closes its stream, then calls readPT or readPT3, which reopen the file and walk the
''' slots. A non-empty slot shows a label, two integers joined by "y", and a date plus category text
''' built by GetTime. readPT2 walks the same layout but sums one 32-bit word per slot with the word
''' at offset 0 and writes the hex result to the console.
''' </summary>
Public Class MainForm2

    Dim PT01x As String = Nothing
    Dim PT02x As String = Nothing
    Dim PTFName As String
    Dim PTinjectFName As String
    Dim PTinject As String
    Dim PTinjectmode As String = Nothing
    Dim count As Integer = 0

    Private Sub Xbox360PTToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Xbox360PTToolStripMenuItem.Click
        PT01x = ChooseFile()
        If PT01x = vbNullString Then
        Else
            Dim ptFile As New PatchFile(PT01x, PatchFile.EndianType.BigEndian, 0)
            ' A file without the magic is rejected and PT01x is cleared, so the form holds no path
            ' for it.
            If ptFile.Reader.CheckMagicString(PT01x, "V.01") = True Then
                ptFile.StreamPosition = 0
                PTFName = ptFile.Reader.ReadNullTerminatedString(PT01x)
                ' The stream is closed before readPT runs because readPT opens its own PatchFile
                ' on the same path.
                ptFile.CloseStream()
                Try
                    readPT(PT01x)
                Catch ex As Exception
                    MsgBox(ex.Message, vbExclamation + vbOKOnly, "Error")
                End Try
            Else
                ptFile.CloseStream()
                PT01x = Nothing
                MsgBox("Error", vbExclamation + vbOKOnly, "Error")
            End If
        End If


    End Sub
    ''' <summary>
    ''' Returns vbNullString when the dialog is cancelled, which both menu handlers test to do
    ''' nothing.
    ''' </summary>
    Private Function ChooseFile() As String
        Dim dlg = New OpenFileDialog()
        dlg.Filter = ""
        dlg.Title = ""
        dlg.FileName = ""
        Dim returnvalue = dlg.ShowDialog()
        If (returnvalue) = System.Windows.Forms.DialogResult.OK Then
            Return (dlg.FileName)
        Else
            Return (vbNullString)
        End If
    End Function
#Region "xbox360"
    ''' <summary>
    ''' Slots start at offset 8 and each takes 328808 bytes whether empty or not. An empty slot uses
    ''' its 4-byte id, then a skip of 328800, then a skip of 4. A used slot uses 4 for the id, then
    ''' a skip of 60, then two Int32s (8), then a skip of 328724, then 8 date bytes, then a skip of
    ''' 4.
    ''' </summary>
    Private Sub readPT(ByVal PT As String)
        ListView1.Items.Clear()
        Dim ptFile As New PatchFile(PT, PatchFile.EndianType.BigEndian, 0)
        ptFile.StreamPosition = 8
        Dim count As Integer = 0
        Dim idx As Integer = 0
        ' Exactly 20 slots are read, so ListView1 always ends with 20 rows and Items(count)
        ' indexes the row just added.
        While count <> 20
            idx = ptFile.Reader.readInt32
            ' An id of zero marks an empty slot, which still gets a row with "," placeholders so
            ' the row numbers stay aligned with the slot numbers.
            If idx = 0 Then
                ListView1.Items.Add("")
                ListView1.Items(count).SubItems.Add(",")
                ListView1.Items(count).SubItems.Add(",")
                ptFile.StreamPosition += 328800
            Else
                ListView1.Items.Add("ID" & count + 1)
                ptFile.StreamPosition += 60

                ListView1.Items(count).SubItems.Add(ptFile.Reader.readInt32() & "y" & ptFile.Reader.readInt32())
                ptFile.StreamPosition += 328724
                Dim year As Integer = 0
                Dim month As Integer = 0
                Dim day As Integer = 0
                Dim hour As Integer = 0
                Dim minute As Integer = 0
                Dim second As Integer = 0
                Dim kind As Integer = 0
                ' The timestamp is a UInt16 year followed by six single bytes: month, day, hour,
                ' minute, second and a category code.
                year = ptFile.Reader.readUInt16
                month = ptFile.Reader.readUInt8
                day = ptFile.Reader.readUInt8
                hour = ptFile.Reader.readUInt8
                minute = ptFile.Reader.readUInt8
                second = ptFile.Reader.readUInt8
                kind = ptFile.Reader.readUInt8

                Dim dateText As String = GetTime(year, month, day, hour, minute, second, kind)
                ListView1.Items(count).SubItems.Add(dateText)
            End If
            count += 1
            ptFile.StreamPosition += 4
        End While
        ptFile.CloseStream()
    End Sub
    ''' <summary>
    ''' Builds day/month/year, then the time, then the category label. For example, day 5 and month
    ''' 3 give "05/03/", while a day or month of 9 or more is written unpadded.
    ''' </summary>
    Private Function GetTime(ByVal year As Int32, ByVal month As Int32, ByVal day As Int32, ByVal hour As Int32, ByVal minute As Int32, ByVal second As Int32, ByVal kind As Int32) As String
        Dim result As String = ""
        If day < 9 Then
            result = result & "0" & day & "/"
        Else
            result = result & day & "/"
        End If

        If month < 9 Then
            result = result & "0" & month & "/"
        Else
            result = result & month & "/"
        End If
        result = result & year & ""
        If hour < 10 Then
            result = result & hour
        Else
            ' Worked example: an hour of 14 is written as 16 followed by ";".
            result = result & hour - 10 + 12 & ";"
        End If
        If minute < 9 Then
            result = result & "0" & minute & ";"
        Else
            result = result & minute & ";"
        End If
        If second < 9 Then
            result = result & "0" & second & Chr(34) & "␀ ( "
        Else
            result = result & second & Chr(34) & "␀ ( "
        End If
        ' Codes 1 to 7 map to fixed labels, and any other code, including 0, gives "UNKNOWN".
        If kind = 1 Then
            result = result & "MENS, HW"
        ElseIf kind = 2 Then
            result = result & "MENS, LW"
        ElseIf kind = 3 Then
            result = result & "MA, HW"
        ElseIf kind = 4 Then
            result = result & "MA, LW"
        ElseIf kind = 5 Then
            result = result & "FEMALE, HW"
        ElseIf kind = 6 Then
            result = result & "FEMALE, LW"
        ElseIf kind = 7 Then
            result = result & "FEMALE, MA"
        Else
            result = result & "UNKNOWN"
        End If
        Return (result)
    End Function
    ''' <summary>
    ''' Starts from the UInt32 at offset 0, adds the UInt32 at 328812 + n*328808 for each slot n
    ''' from 0 to 19, then adds 5. 328812 is the 4 bytes that follow slot 0's date (8 + 4 + 60 + 8 +
    ''' 328724 + 8), which are the bytes readPT skips at the end of each slot. Adding UInt32 values
    ''' can overflow.
    ''' </summary>
    Private Sub readPT2(ByVal PT As String)
        Dim ptFile As New PatchFile(PT, PatchFile.EndianType.BigEndian, 0)
        Dim readint As UInt32 = 0
        Dim readint2 As UInt32 = 0

        Dim count As Object = 0
        ptFile.StreamPosition = 0
        readint = ptFile.Reader.readUInt32
        While count <> 20
            ' count is an Object, so CDec forces the offset arithmetic into Decimal before
            ' StreamPosition is assigned.
            ptFile.StreamPosition = 328812 + (CDec(count) * 328808)
            readint2 = ptFile.Reader.readUInt32
            count += 1
            readint += readint2
        End While
        readint += 5
        Console.WriteLine(Hex(readint))
        ptFile.CloseStream()
    End Sub
#End Region

#Region "PT Inject"
    Private Sub Xbox360PTToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles Xbox360PTToolStripMenuItem1.Click
        PTinject = ChooseFile()
        If PTinject = vbNullString Then
        Else
            Dim ptFile As New PatchFile(PTinject, PatchFile.EndianType.BigEndian, 0)
            ' Uses the same magic check and stream-close order as the first handler, but stores
            ' the path in PTinject and the name in PTinjectFName.
            If ptFile.Reader.CheckMagicString(PTinject, "V.01") = True Then
                ptFile.StreamPosition = 0
                PTinjectFName = ptFile.Reader.ReadNullTerminatedString(PTinject)
                ptFile.CloseStream()
                Try
                    readPT3(PTinject)
                Catch ex As Exception
                    MsgBox(ex.Message, vbExclamation + vbOKOnly, "Error")
                End Try
            Else
                ptFile.CloseStream()
                PTinject = Nothing
                MsgBox("Error", vbExclamation + vbOKOnly, "Error")
            End If
        End If


    End Sub

    ''' <summary>
    ''' Uses the same slot layout and row format as readPT, but fills ListView2 for the file chosen
    ''' through the second menu.
    ''' </summary>
    Private Sub readPT3(ByVal PT As String)
        ListView2.Items.Clear()
        Dim ptFile As New PatchFile(PT, PatchFile.EndianType.BigEndian, 0)
        ptFile.StreamPosition = 8
        Dim count As Integer = 0
        Dim idx As Integer = 0
        While count <> 20
            idx = ptFile.Reader.readInt32
            If idx = 0 Then
                ListView2.Items.Add("")
                ListView2.Items(count).SubItems.Add(",")
                ListView2.Items(count).SubItems.Add(",")
                ptFile.StreamPosition += 328800
            Else
                ListView2.Items.Add("ID" & count + 1)
                ptFile.StreamPosition += 60

                ListView2.Items(count).SubItems.Add(ptFile.Reader.readInt32() & "y" & ptFile.Reader.readInt32())
                ptFile.StreamPosition += 328724
                Dim year As Integer = 0
                Dim month As Integer = 0
                Dim day As Integer = 0
                Dim hour As Integer = 0
                Dim minute As Integer = 0
                Dim second As Integer = 0
                Dim kind As Integer = 0
                year = ptFile.Reader.readUInt16
                month = ptFile.Reader.readUInt8
                day = ptFile.Reader.readUInt8
                hour = ptFile.Reader.readUInt8
                minute = ptFile.Reader.readUInt8
                second = ptFile.Reader.readUInt8
                kind = ptFile.Reader.readUInt8

                Dim dateText As String = GetTime(year, month, day, hour, minute, second, kind)
                ListView2.Items(count).SubItems.Add(dateText)
            End If
            count += 1
            ptFile.StreamPosition += 4
        End While
        ptFile.CloseStream()
    End Sub
#End Region

End Class
