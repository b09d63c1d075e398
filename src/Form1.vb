' Finds duplicate style files listed in pipe-separated data files and lets the user select,
' delete, copy or move them. A check first empties every table through clearHash, reads one or two
' data files with the readdatafile method that matches the chosen radio button, and then calls the
' matching write-list method. That method groups paths with equal keys into ListBox1, with a blank
' row after each group. The key is a row field (method 1), that field plus a size field (method
' 2), a derived number plus six properties (method 3), or a byte fingerprint read from each style
' file (method 4). The list buttons skip blank separator rows, and a chosen form scale step is
' saved to an ini file under the application data folder and applied again at load.
Option Explicit On
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Folder chosen with Button10; it is the prefix for selectListedInCSFButton and the
    ''' destination for fileOperation, and an empty value blocks both.
    ''' </summary>
    Dim sFolder As String
    Dim fil, fil1, fil2 As String
    ''' <summary>
    ''' Running count of data rows or style files processed, used only for the periodic progress
    ''' text and reset by clearHash.
    ''' </summary>
    Dim examin As Integer
    Dim array1() As String
    ''' <summary>
    ''' Maps each comparison key to the first path seen with it; a later path with the same key
    ''' marks both as duplicates in dup.
    ''' </summary>
    Dim all As Hashtable = New Hashtable
    ''' <summary>
    ''' Maps each duplicate path to its key, so paths sharing a value form a group in the write-list
    ''' methods.
    ''' </summary>
    Dim dup As Hashtable = New Hashtable
    ''' <summary>
    ''' Method 2 only: path to the size field of its data row, compared as a second condition in
    ''' writeList12.
    ''' </summary>
    Dim fsize As Hashtable = New Hashtable
    ''' <summary>
    ''' The partsign through mdb tables hold, per path, the six row fields that method 3 requires to
    ''' be equal; the first row seen for a path wins.
    ''' </summary>
    Dim partsign As Hashtable = New Hashtable
    Dim timesign As Hashtable = New Hashtable
    Dim timebase As Hashtable = New Hashtable
    Dim casm As Hashtable = New Hashtable
    Dim ots As Hashtable = New Hashtable
    Dim mdb As Hashtable = New Hashtable
    ''' <summary>
    ''' Current absolute scale factor relative to the design size; it is passed to the Registration
    ''' and About dialogs.
    ''' </summary>
    Dim f As Single = 1
    ''' <summary>
    ''' Size ratio between two neighbouring scale steps, so step n gives a factor of step_f to the
    ''' power n, with n from 0 to 5.
    ''' </summary>
    Dim step_f As Single
    ''' <summary>
    ''' Size of the form before any scaling, captured at load, so mainScale can turn an absolute
    ''' factor into one relative to the current size.
    ''' </summary>
    Dim me_width, me_height As Integer
    Dim userFileFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\styletools"
    Dim userFileName As String
    Dim userFile As FileInfo
    Dim hp As String = "http://www.styletools.example/yamaha/software/sdm"
    Dim mail As String = "mailto:info@styletools.example"
    Dim copyright As String
    Dim tech As String = "http://www.styletools.example/yamaha/articles/software_4.htm"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These must be read before mainScale runs below; otherwise a restored scale would count
        ' as the base size.
        me_width = Me.Width
        me_height = Me.Height

        ' The fifth root of the screen-to-form ratio makes five steps (the SuperLarge item) grow
        ' the form to fill the working area in its tighter direction. Example: 1040 / 600 = 1.733,
        ' whose fifth root is about 1.116, and 1.116 to the fifth is about 1.733.
        Dim w As Single = System.Math.Pow(Screen.PrimaryScreen.WorkingArea.Width / Me.Width, 0.2)
        Dim h As Single = System.Math.Pow(Screen.PrimaryScreen.WorkingArea.Height / Me.Height, 0.2)
        If w > h Then
            step_f = h
        Else
            step_f = w
        End If
        ' Caps each step at 1.148, so on large screens the biggest scale is about 1.148 to the
        ' fifth, roughly 2.
        If step_f > 1.148 Then step_f = 1.148

        Dim userFileDir As New DirectoryInfo(userFileFolder)
        If Not userFileDir.Exists Then
            userFileDir.Create()
        End If
        userFileName = userFileFolder + "\StyleDuplicateManagerUI.ini"
        userFile = New FileInfo(userFileName)

        Dim n As Integer
        If userFile.Exists Then
            Dim userFileStream As New StreamReader(userFileName, True)
            ' Each line is read as a step number and the last line wins; mainScale writes one
            ' number with no line break, which ReadLine still returns.
            Do While userFileStream.Peek <> -1
                n = CInt(userFileStream.ReadLine())
                f = System.Math.Pow(step_f, n)
            Loop
            userFileStream.Close()
            ' Reapplies the saved step, which also writes the same number back to the file.
            mainScale(f, n)
        End If

        Dim copyrightInfo() As System.Object = System.Reflection.Assembly.GetExecutingAssembly.GetCustomAttributes(GetType(System.Reflection.AssemblyCopyrightAttribute), False)
        If copyrightInfo.Length = 0 Then
            copyright = "© Niels Holm"
        Else
            copyright = CType(copyrightInfo(0), System.Reflection.AssemblyCopyrightAttribute).Copyright
        End If
    End Sub

    ''' <summary>
    ''' Resets every table and the list before a new check, so keys from an earlier run never match
    ''' files from this one.
    ''' </summary>
    Private Sub clearHash()
        examin = 0
        ListBox1.Items.Clear()
        StatusBar1.Text = "Selecting Data Files"
        all.Clear()
        fsize.Clear()
        dup.Clear()
        partsign.Clear()
        timesign.Clear()
        timebase.Clear()
        casm.Clear()
        ots.Clear()
        mdb.Clear()
    End Sub

    Private Sub CheckOneFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckOneFileToolStripMenuItem.Click
        clearHash()

        ' One file is searched for duplicates within itself.
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            fil = OpenFileDialog1.FileName
            StatusBar1.Text = "Finding duplicates. Please wait..."

            If RadioButton1.Checked Or RadioButton2.Checked Then
                readDataFile12(fil)
                writeList12()

            ElseIf RadioButton3.Checked Then
                readdatafile3(fil)
                writeList3()

            ElseIf RadioButton4.Checked Then
                readdatafile4(fil)
                writelist4()
            End If
        End If
    End Sub

    Private Sub CheckTwoFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckTwoFilesToolStripMenuItem.Click
        clearHash()

        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            fil1 = OpenFileDialog1.FileName
            If OpenFileDialog1.ShowDialog = DialogResult.OK Then
                fil2 = OpenFileDialog1.FileName

                ' Picking the same file twice would make each row match itself at a second
                ' position, so that case is refused.
                If fil1 = fil2 Then
                    MessageBox.Show("The same file selected twice. Please retry!", "File Select Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    StatusBar1.Text = "The same file selected twice"
                    Exit Sub
                End If

                StatusBar1.Text = "Finding duplicates. Please wait..."

                ' Both files fill the same tables, so duplicates are found within each file and
                ' across the two.
                If RadioButton1.Checked Or RadioButton2.Checked Then
                    readDataFile12(fil1)
                    readDataFile12(fil2)
                    writeList12()

                ElseIf RadioButton3.Checked Then
                    readdatafile3(fil1)
                    readdatafile3(fil2)
                    writeList3()

                ElseIf RadioButton4.Checked Then
                    readdatafile4(fil1)
                    readdatafile4(fil2)
                    writelist4()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Splits each line on "|"; only lines with more than five fields count, and only rows whose
    ''' first field is "D" are compared. The key is field 1 and the path is field 2 joined to field
    ''' 3. When the key was already seen with another path, both paths go into dup, so three rows
    ''' with one key give three dup entries.
    ''' </summary>
    Private Sub readDataFile12(ByVal fil As String)
        Dim oneFileStream As New StreamReader(fil, System.Text.Encoding.Default)
        Do While oneFileStream.Peek <> -1
            array1 = oneFileStream.ReadLine().Split(Char.Parse("|"))
            If array1.Length > 5 Then
                If examin Mod 1000 = 0 Then StatusBar1.Text = "Processing: " + CStr(examin) + " files read"
                examin += 1

                If RadioButton1.Checked Then
                    ' A row too short for the chosen method stops reading this file; what was read
                    ' before stays in the tables.
                    If array1.Length < 14 Then
                        MessageBox.Show("Not a valid data file created with" + vbCrLf + "the ""PSR Style Database"" application.", "Data File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        oneFileStream.Close()
                        Exit Sub
                    End If
                ElseIf RadioButton2.Checked Then
                    If array1.Length < 25 Then
                        MessageBox.Show("This search method requires data files created" + vbCrLf + "with the ""Export Style Data to CSV File"" option" + vbCrLf + "in the ""PSR Style Database"" application.", "Data File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        oneFileStream.Close()
                        Exit Sub
                    End If
                    ' Keeps the first size seen for a path, for the extra size test in
                    ' writeList12.
                    If array1(0) = "D" And Not fsize.ContainsKey(array1(2) + array1(3)) Then fsize.Add(array1(2) + array1(3), array1(4))
                End If

                If array1(0) = "D" Then
                    If Not all.ContainsKey(array1(1)) Then
                        all.Add(array1(1), array1(2) + array1(3))
                    ElseIf array1(2) + array1(3) <> all(array1(1)) Then
                        If Not dup.ContainsKey(array1(2) + array1(3)) Then dup.Add(array1(2) + array1(3), array1(1))
                        If Not dup.ContainsKey(all(array1(1))) Then dup.Add(all(array1(1)), array1(1))
                    End If
                End If
            End If
        Loop
        oneFileStream.Close()
    End Sub

    Private Sub writeList12()
        ' Copies dup into parallel rows: row 0 holds paths and row 1 holds keys. The array has one
        ' spare column, since VB array bounds are upper limits.
        Dim duplis(1, dup.Count) As String
        Dim cst, i, j, l, nn As Integer

        For Each s1 As String In dup.Keys
            duplis(0, cst) = s1
            duplis(1, cst) = dup(s1)
            cst += 1
        Next

        If RadioButton1.Checked Then
            ' True Duplicates
            For i = 0 To dup.Count - 1
                If i Mod 10 = 0 Then StatusBar1.Text = "Processing: Comparing duplicate #" + CStr(i)
                ' The comparison runs on the UI thread, so every hundred entries it repaints the
                ' form to show progress.
                If i Mod 100 = 0 Then
                    System.Threading.Thread.Sleep(50)
                    Me.Refresh()
                    System.Threading.Thread.Sleep(50)
                End If
                Dim xall As Boolean = False
                ' Compares each entry with every later one; with n entries that is about n squared
                ' over two comparisons. A path already in the list is not added again, so a group
                ' appears once, in dup's enumeration order, followed by one blank row.
                For j = i + 1 To dup.Count - 1
                    If duplis(1, i) = duplis(1, j) Then
                        If Not ListBox1.Items.Contains(duplis(0, i)) Then
                            xall = True
                            ListBox1.Items.Add(duplis(0, i))
                        End If
                        If Not ListBox1.Items.Contains(duplis(0, j)) Then
                            xall = True
                            ListBox1.Items.Add(duplis(0, j))
                        End If
                    End If
                Next
                ' The blank row closes the group and is what the final count and
                ' selectAllButOneButton use to find group ends.
                If xall Then ListBox1.Items.Add("")
            Next

        ElseIf RadioButton2.Checked Then
            ' True Duplicates 2
            For i = 0 To dup.Count - 1
                If i Mod 10 = 0 Then StatusBar1.Text = "Processing: Comparing duplicate #" + CStr(i)
                If i Mod 100 = 0 Then
                    System.Threading.Thread.Sleep(50)
                    Me.Refresh()
                    System.Threading.Thread.Sleep(50)
                End If
                Dim xall As Boolean = False
                For j = i + 1 To dup.Count - 1
                    ' Method 2 also needs equal size fields, so two paths with the same key but
                    ' different sizes are not grouped.
                    If duplis(1, i) = duplis(1, j) And fsize(duplis(0, i)) = fsize(duplis(0, j)) Then
                        If Not ListBox1.Items.Contains(duplis(0, i)) Then
                            xall = True
                            ListBox1.Items.Add(duplis(0, i))
                        End If
                        If Not ListBox1.Items.Contains(duplis(0, j)) Then
                            xall = True
                            ListBox1.Items.Add(duplis(0, j))
                        End If
                    End If
                Next
                If xall Then ListBox1.Items.Add("")
            Next
        End If

        ' Counts separator rows, both the blank "" and the " " placeholder left by fileOperation.
        For l = 0 To ListBox1.Items.Count - 1
            If ListBox1.Items(l) = "" Or ListBox1.Items(l) = " " Then nn += 1
        Next

        ' Subtracting twice the separator count removes each separator and one kept file per
        ' group. Example: groups of 3 and 2 give 7 rows and 2 separators, so 7 - 4 = 3 extra
        ' copies are reported.
        StatusBar1.Text = "Check Finished. " + CStr(ListBox1.Items.Count - 2 * nn) + " duplicates found."
    End Sub

    Private Sub readdatafile3(ByVal fil As String)
        Dim oneFileStream As New StreamReader(fil, System.Text.Encoding.Default)
        Do While oneFileStream.Peek <> -1
            array1 = oneFileStream.ReadLine().Split(Char.Parse("|"))
            ' lav test for antal elementer i array
            If array1.Length > 5 Then
                If examin Mod 100 = 0 Then StatusBar1.Text = "Processing: " + CStr(examin) + " files read"
                examin += 1
                ' find testbar sammenligning
                If array1(0) = "D" Then ' filen er en dataline
                    If array1.Length < 26 Then
                        MessageBox.Show("This search method requires data files created" + vbCrLf + "with the ""Export Style Data to CSV File"" option" + vbCrLf + "in the ""PSR Style Database"" application.", "Data File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        oneFileStream.Close()
                        Exit Sub
                    End If
                    ' The key is the number in field 4 minus the lengths of fields 6 and 10.
                    ' Example: "12345" with lengths 8 and 12 gives 12325. The string is converted
                    ' to a number for the subtraction.
                    Dim xx As Integer = CInt(array1(4) - array1(6).Length - array1(10).Length)
                    ' Path of the style file, built the same way as in readDataFile12.
                    Dim yy As String = array1(2) + array1(3)
                    If Not partsign.ContainsKey(yy) Then partsign.Add(yy, array1(22))
                    If Not timesign.ContainsKey(yy) Then timesign.Add(yy, array1(12))
                    If Not timebase.ContainsKey(yy) Then timebase.Add(yy, array1(19))
                    If Not casm.ContainsKey(yy) Then casm.Add(yy, array1(23))
                    If Not ots.ContainsKey(yy) Then ots.Add(yy, array1(24))
                    If Not mdb.ContainsKey(yy) Then mdb.Add(yy, array1(25))

                    ' Same first-seen and duplicate logic as readDataFile12, but keyed by the
                    ' derived number.
                    If Not all.ContainsKey(xx) Then
                        all.Add(xx, array1(2) + array1(3))
                    ElseIf yy <> all(xx) Then
                        If Not dup.ContainsKey(yy) Then dup.Add(yy, xx)
                        If Not dup.ContainsKey(all(xx)) Then dup.Add(all(xx), xx)
                    End If
                End If
            End If
        Loop
        oneFileStream.Close()
    End Sub

    Private Sub writeList3()
        Dim duplis(1, dup.Count) As String
        ' Each entry becomes "key|path" so that sorting places equal keys side by side.
        Dim dp(dup.Count - 1) As String
        Dim cst, i, j, k, l, nn As Integer
        For Each s1 As String In dup.Keys
            dp(cst) = dup(s1) & "|" & s1
            cst += 1
        Next
        ' Sorting is what lets the inner loop below stop at the first different key instead of
        ' scanning every later entry.
        Array.Sort(dp)
        For k = 0 To dp.Length - 1
            If dp(k) <> "" Then
                Dim qq() As String = dp(k).Split(Char.Parse("|"))
                duplis(0, k) = qq(1)
                ' The key is turned back into a number and stored again as text, which drops any
                ' formatting from the concatenation.
                duplis(1, k) = CInt(qq(0))
            End If
        Next
        For i = 0 To dup.Count - 1
            If i Mod 10 = 0 Then StatusBar1.Text = "Processing: Comparing duplicate #" + CStr(i)
            If i Mod 100 = 0 Then
                System.Threading.Thread.Sleep(50)
                Me.Refresh()
                System.Threading.Thread.Sleep(50)
            End If
            Dim xall As Boolean = False
            For j = i + 1 To dup.Count - 1
                ' Once the sorted keys differ, no later entry can share key i, so the scan for i
                ' ends.
                If duplis(1, i) <> duplis(1, j) Then Exit For
                ' Equal key alone is not enough here; all six properties stored by readdatafile3
                ' must also match.
                If duplis(1, i) = duplis(1, j) And partsign(duplis(0, i)) = partsign(duplis(0, j)) And
                timesign(duplis(0, i)) = timesign(duplis(0, j)) And timebase(duplis(0, i)) = timebase(duplis(0, j)) And
                        casm(duplis(0, i)) = casm(duplis(0, j)) And ots(duplis(0, i)) = ots(duplis(0, j)) And mdb(duplis(0, i)) = mdb(duplis(0, j)) Then
                    If Not ListBox1.Items.Contains(duplis(0, i)) Then
                        xall = True
                        ListBox1.Items.Add(duplis(0, i))
                    End If
                    If Not ListBox1.Items.Contains(duplis(0, j)) Then
                        xall = True
                        ListBox1.Items.Add(duplis(0, j))
                    End If
                End If
            Next
            If xall Then ListBox1.Items.Add("")
        Next
        For l = 0 To ListBox1.Items.Count - 1
            If ListBox1.Items(l) = "" Or ListBox1.Items(l) = " " Then nn += 1
        Next
        StatusBar1.Text = "Check Finished. " + CStr(ListBox1.Items.Count - 2 * nn) + " style files with several identical properties found."
    End Sub

    ''' <summary>
    ''' First reads the data rows to collect paths. Then it scans each file's bytes for "Main " plus
    ''' the letter chosen in ListBox2 and sums the bytes below 128 that follow into a fingerprint,
    ''' fingerprint. Files that cannot be opened are skipped without notice.
    ''' </summary>
    Private Sub readdatafile4(ByVal fil As String)
        Dim oneFileStream As StreamReader = New StreamReader(fil, System.Text.Encoding.Default)
        Dim reader As BinaryReader
        Dim stylePath, matched As String
        ' The marker text comes from the selected item, while the byte matched in the last step
        ' comes from the selected index: index 0 matches 65, the code for A.
        Dim marker As String = "Main " & ListBox2.SelectedItem
        Dim letterCode As Integer = 65 + ListBox2.SelectedIndex
        ' Sets the stop length below at 30 times (nPatt + 1) counted bytes; with the default index
        ' 4 set by method4DefaultSelections, that is 150 bytes.
        Dim nPatt As Integer = ListBox3.SelectedIndex
        Dim fingerprint As Int64
        Dim markerFound, counting As Boolean
        Dim count As Integer
        Dim success As Boolean
        Dim paths As ArrayList = New ArrayList()

        ' First pass: collect every path from the data rows; the style files are opened only after
        ' the data file is fully read.
        Do While oneFileStream.Peek <> -1
            array1 = oneFileStream.ReadLine().Split(Char.Parse("|"))
            If array1.Length > 5 Then
                If array1(0) = "D" Then
                    If array1.Length < 14 Then
                        MessageBox.Show("Not a valid data file created with" & vbCrLf & "the ""PSR Style Database"" application.", "Data File Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        oneFileStream.Close()
                        Exit Sub
                    End If
                    paths.Add(array1(2) + array1(3))
                End If
            End If
        Loop

        For Each stylePath In paths
            If examin Mod 10 = 0 Then StatusBar1.Text = "Processing: " + CStr(examin) + " files read"
            examin += 1

            Dim styleFile As FileInfo
            styleFile = New FileInfo(stylePath)
            success = False
            Try
                reader = New BinaryReader(New FileStream(stylePath, System.IO.FileMode.Open, System.IO.FileAccess.Read))
                success = True
            Catch e2 As Exception
            End Try

            If success Then

                matched = ""
                markerFound = False
                counting = False
                count = 0
                fingerprint = 0
                Dim byteRead As Byte

                ' Reads the file byte by byte up to its length, with an early exit once enough
                ' data bytes are counted.
                For i As Integer = 0 To CInt(styleFile.Length - 1)
                    byteRead = reader.ReadByte()

                    ' Once the marker is complete, matched equals marker and matching stops.
                    ' markerFound stays True for the rest of the file.
                    If matched <> marker Then    'HVIS matched <> marker SÅ BUILD 1 FRA DEN VENSTRE
                        ' Each expected byte extends matched by one letter. Any other byte resets
                        ' it to empty, including a byte that would start a new "M".
                        If byteRead = 77 And matched = "" Then    'M
                            matched = matched + "M"
                        ElseIf byteRead = 97 And matched = "M" Then    'a
                            matched = matched + "a"
                        ElseIf byteRead = 105 And matched = "Ma" Then    'i
                            matched = matched + "i"
                        ElseIf byteRead = 110 And matched = "Mai" Then    'n
                            matched = matched + "n"
                        ElseIf byteRead = 32 And matched = "Main" Then
                            matched = matched + " "
                        ElseIf byteRead = letterCode And matched = "Main " Then
                            matched = marker
                            markerFound = True
                        Else      'HVIS BUILD BRYDS STARTES BUILD 1 NÅ FRA FORSTEN :)
                            matched = ""
                        End If
                    End If

                    ' After the marker, counting starts at the first byte from 128 to 239. Bytes
                    ' outside that range are ignored until then.
                    If markerFound And byteRead >= 128 And byteRead < 240 Then
                        counting = True
                    End If

                    ' Once counting has started, it never stops for high bytes; only bytes below
                    ' 128 add to the fingerprint.
                    If counting And byteRead < 128 Then
                        count = count + 1
                        ' The cubed position weighting makes order matter. Example: data bytes 60
                        ' then 100 give 60 × 1 + 100 × 8 = 860, while 100 then 60 give 100 + 480 =
                        ' 580.
                        fingerprint = fingerprint + byteRead * count * count * count
                        If count = 30 * (nPatt + 1) Then
                            Exit For
                        End If
                    End If
                Next

                reader.Close()

                ' A file with no marker, or no data byte after it, keeps fingerprint 0 and still
                ' enters the tables here.
                If Not all.Contains(fingerprint) Then
                    all.Add(fingerprint, stylePath)
                ElseIf stylePath <> all(fingerprint) Then
                    If Not dup.ContainsKey(stylePath) Then dup.Add(stylePath, fingerprint)
                    If Not dup.ContainsKey(all(fingerprint)) Then dup.Add(all(fingerprint), fingerprint)
                End If
            End If
        Next
        oneFileStream.Close()
    End Sub

    ''' <summary>
    ''' duplis holds paths and fingerprints as strings. A "0" fingerprint, as when no marker or data
    ''' byte was found, is never grouped.
    ''' </summary>
    Private Sub writelist4()
        ' Fingerprints become text here, so the test below compares their decimal strings.
        Dim duplis(1, dup.Count) As String
        Dim cst, nn As Integer

        For Each s1 As String In dup.Keys
            duplis(0, cst) = s1
            duplis(1, cst) = dup(s1)
            cst += 1
        Next

        ' Same pairwise grouping as writeList12, but with a blank row after each group.
        For i As Integer = 0 To dup.Count - 1
            If i Mod 10 = 0 Then StatusBar1.Text = "Processing: Comparing duplicate #" + CStr(i)
            If i Mod 100 = 0 Then
                System.Threading.Thread.Sleep(50)
                Me.Refresh()
                System.Threading.Thread.Sleep(50)
            End If
            Dim xall As Boolean = False
            For j As Integer = i + 1 To dup.Count - 1
                If duplis(1, i) = duplis(1, j) And duplis(1, j) <> "0" Then
                    If Not ListBox1.Items.Contains(duplis(0, i)) Then
                        xall = True
                        ListBox1.Items.Add(duplis(0, i))
                    End If
                    If Not ListBox1.Items.Contains(duplis(0, j)) Then
                        xall = True
                        ListBox1.Items.Add(duplis(0, j))
                    End If
                End If
            Next
            If xall Then ListBox1.Items.Add("")
        Next
        For l As Integer = 0 To ListBox1.Items.Count - 1
            If ListBox1.Items(l) = "" Or ListBox1.Items(l) = " " Then nn += 1
        Next

        ' The count uses the same rule as the other lists: rows minus twice the separators.
        StatusBar1.Text = "Check Finished. " + CStr(ListBox1.Items.Count - 2 * nn) + " style files with identical first " + CStr(10 * (ListBox3.SelectedIndex + 1)) + " events in beginning of Main " & ListBox2.SelectedItem & " part found."
    End Sub

    ''' <summary>
    ''' Files go to the Recycle Bin with only error dialogs shown. Rows leave the list only if
    ''' some file was deleted, and then only the selected rows whose file is gone. The removal
    ''' walks backwards so RemoveAt leaves the earlier indices in place.
    ''' </summary>
    Private Sub deleteFilesButton(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim anyvar As Object
        Dim success As Boolean = False

        If MessageBox.Show("The selected files will be moved to the Recycle Bin! OK ?", "Confirm File Delete", MessageBoxButtons.OKCancel, MessageBoxIcon.None, MessageBoxDefaultButton.Button1) = DialogResult.OK Then
            ' Blank and single-space separator rows carry no path, so they are skipped.
            For Each anyvar In ListBox1.SelectedItems
                If anyvar <> "" And anyvar <> " " Then
                    StatusBar1.Text = "Deleting Files. Please wait..."
                    Try
                        My.Computer.FileSystem.DeleteFile(anyvar, UIOption.OnlyErrorDialogs, RecycleOption.SendToRecycleBin)
                        success = True
                    Catch e1 As Exception
                        MessageBox.Show(e1.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            Next    'items
            If success Then
                For j As Integer = ListBox1.Items.Count - 1 To 0 Step -1
                    ' Checks that each file is actually gone, so a row stays if its delete was
                    ' refused or raised an error.
                    If ListBox1.GetSelected(j) And Not File.Exists(ListBox1.Items(j)) Then ListBox1.Items.RemoveAt(j)
                Next
                StatusBar1.Text = "Delete Finished"
            End If
        End If
    End Sub

    Private Sub selectListedInCSFButton(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Selects every row whose path text begins with the chosen folder text; the comparison is
        ' exact and case-sensitive.
        If sFolder <> "" Then
            For j As Integer = 0 To ListBox1.Items.Count - 1
                ' The length check keeps Substring from running past the end of a shorter path.
                If ListBox1.Items(j) <> "" And ListBox1.Items(j) <> " " And ListBox1.Items(j).length >= sFolder.Length Then
                    If ListBox1.Items(j).Substring(0, sFolder.Length) = sFolder Then
                        ListBox1.SetSelected(j, True)
                    End If
                End If
            Next
        Else
            MessageBox.Show("Folder Not Selected", "Folder Select Status", MessageBoxButtons.OK, MessageBoxIcon.Error)
            StatusBar1.Text = "Folder Not Selected"
        End If
    End Sub

    ''' <summary>
    ''' Selects every path whose next row is not blank. Each group's last path, the one before the
    ''' separator, stays unselected, so one copy per group is kept. Example: a, b, c, "" selects a
    ''' and b.
    ''' </summary>
    Private Sub selectAllButOneButton(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        For j As Integer = 0 To ListBox1.Items.Count - 2
            If Not (ListBox1.Items(j + 1) = "") And ListBox1.Items(j) <> "" Then ListBox1.SetSelected(j, True)
        Next
    End Sub

    Private Sub copyButton(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        fileOperation(False)
    End Sub

    Private Sub moveButton(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        fileOperation(True)
    End Sub

    ''' <summary>
    ''' move True moves and False copies. A file is deleted only after its copy succeeded. An
    ''' existing target is overwritten only when the prompt is confirmed.
    ''' </summary>
    Private Sub fileOperation(ByVal move As Boolean)
        Dim i As Int32
        Dim anyvar As Object

        If sFolder = "" Then
            MessageBox.Show("Destination Folder Not Selected", "Folder Select Status", MessageBoxButtons.OK, MessageBoxIcon.Error)
            StatusBar1.Text = "Destination Folder Not Selected"
        Else
            Dim delOK As Boolean = False
            ' Iterates over a copy because rows are overwritten below, which would disturb the
            ' live selection collection.
            For Each anyvar In New ArrayList(ListBox1.SelectedItems)
                ' Index of the first row holding this path; it gives the text to match when
                ' marking rows after a move.
                Dim k As Integer = ListBox1.Items.IndexOf(anyvar)
                Dim doCopy As Boolean = True
                If anyvar <> "" And anyvar <> " " Then
                    Dim fi As FileInfo
                    fi = New FileInfo(anyvar)
                    ' The target keeps the source's file name, so two selected files with the same
                    ' name in different folders aim at the same target.
                    Dim fExist As New FileInfo(sFolder + "\" + fi.Name)
                    If fExist.Exists Then
                        If MessageBox.Show("File " + sFolder + "\" + fi.Name + " exists ! Replace ?", "Error", MessageBoxButtons.OKCancel, MessageBoxIcon.None, MessageBoxDefaultButton.Button1) = DialogResult.OK Then
                            doCopy = True
                        Else
                            doCopy = False
                        End If
                    End If
                    If doCopy Then
                        Try
                            ' Clears read-only on the source of a move so the later Delete does not
                            ' fail on it.
                            If move Then fi.Attributes = FileAttributes.Normal
                            ' The overwrite flag is needed because a confirmed replace must not
                            ' fail on the existing target.
                            fi.CopyTo(sFolder + "\" + fi.Name, True)
                            delOK = True
                        Catch e1 As Exception
                            delOK = False
                            If fi.Exists = False Then
                                MessageBox.Show("Selected File does not exist" + vbCrLf + fi.Name + " can not be copied/moved to the selected folder.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                StatusBar1.Text = "Selected File does not exist"
                            Else
                                MessageBox.Show("File Operation Failed" + vbCrLf + fi.Name + " can not be copied/moved to the selected folder.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                StatusBar1.Text = "File Operation Failed"
                            End If
                        End Try
                        If delOK Then
                            If move Then
                                fi.Delete()
                                For j As Integer = ListBox1.Items.Count - 1 To 0 Step -1
                                    ' Every row showing the moved path becomes the " "
                                    ' placeholder, which the loop at the end removes.
                                    If ListBox1.Items(j) = ListBox1.Items(k) Then ListBox1.Items(j) = " "
                                Next
                            End If
                            StatusBar1.Text = "Finished"
                        End If
                    End If
                End If
            Next
        End If

        ' Runs even when no folder was chosen; it removes only placeholders, and walks backwards
        ' so earlier indices do not shift.
        For i = ListBox1.Items.Count - 1 To 0 Step -1
            If ListBox1.Items(i) = " " Then ListBox1.Items.RemoveAt(i)
        Next
        StatusBar1.Text = "Move / Copy Operation Finished"
    End Sub

    Private Sub clearListButton(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ListBox1.Items.Clear()
        StatusBar1.Text = "List cleared"
    End Sub

    Private Sub unselectAllButton(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim i As Integer
        For i = 0 To ListBox1.Items.Count - 1
            ListBox1.SetSelected(i, False)
        Next
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, ExitToolStripMenuItem.Click
        MyBase.Dispose()
    End Sub

    Private Sub SaveListToFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveListToFileToolStripMenuItem.Click
        SaveFileDialog1.FileName = "Duplicates.txt"
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            Dim fil As String = SaveFileDialog1.FileName
            Dim sw As New StreamWriter(fil)
            Dim s As String
            For Each s In ListBox1.Items
                ' Blank separator rows are written too, so the saved file keeps the group layout.
                sw.WriteLine(s)
            Next
            sw.Close()
            StatusBar1.Text = "List written to file " + fil
        End If
    End Sub

    ''' <summary>
    ''' Selecting method 4 sets default choices: the first marker letter and pattern index 4.
    ''' </summary>
    Private Sub method4DefaultSelections(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked Then
            ListBox2.SetSelected(0, True)
            ListBox3.SetSelected(4, True)
        End If
    End Sub

    Private Sub selectFolderButton(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        FolderBrowserDialog1.ShowDialog()
        ' Takes whatever path the dialog holds after it closes, and shows it in Label4.
        sFolder = FolderBrowserDialog1.SelectedPath
        Label4.Text = sFolder
    End Sub

    Private Sub OnlineHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineHelpToolStripMenuItem.Click
        System.Diagnostics.Process.Start(hp + "/help.htm")
    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpContentsToolStripMenuItem.Click
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    Private Sub HelpSearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpSearchToolStripMenuItem.Click
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Find, "")
    End Sub


    Private Sub TechnicalHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TechnicalHelpToolStripMenuItem.Click
        System.Diagnostics.Process.Start(tech)
    End Sub

    Private Sub CheckForNewVersionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForNewVersionToolStripMenuItem.Click
        ' Check for newer version online
        System.Diagnostics.Process.Start(hp + "/index.htm#" + Application.ProductVersion)
    End Sub

    Private Sub RegistrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrationToolStripMenuItem.Click
        Dim reg As Regis = New Regis(f)
        reg.ShowDialog(Me)
    End Sub


    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim av As About = New About(Application.ProductVersion, copyright, mail, hp, f)
        av.ShowDialog(Me)
    End Sub

    Private Sub NormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NormalToolStripMenuItem.Click
        f = 1
        ' Each size item sets the absolute factor as step_f to the step number and saves that step
        ' number through mainScale.
        mainScale(f, 0)
    End Sub

    Private Sub LargeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargeToolStripMenuItem.Click
        f = step_f
        mainScale(f, 1)
    End Sub

    Private Sub LargerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargerToolStripMenuItem.Click
        f = step_f * step_f
        mainScale(f, 2)
    End Sub

    Private Sub LargestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargestToolStripMenuItem.Click
        f = step_f * step_f * step_f
        mainScale(f, 3)
    End Sub

    Private Sub EvenLargerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EvenLargerToolStripMenuItem.Click
        f = step_f * step_f * step_f * step_f
        mainScale(f, 4)
    End Sub

    Private Sub SuperLargeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuperLargeToolStripMenuItem.Click
        f = step_f * step_f * step_f * step_f * step_f
        mainScale(f, 5)
    End Sub

    Private Sub mainScale(ByVal f As Single, ByVal sze As Integer)
        ' Saves the step number, not the factor, so at load the factor is rebuilt from the step_f
        ' worked out for the current screen.
        Dim userFileStream As New StreamWriter(userFileName, False)
        userFileStream.Write(sze)
        userFileStream.Close()
        ' Converts the absolute factor into a factor relative to the current size. Example: design
        ' width 800, current 893, going to Normal: w = 800 / 893, about 0.896.
        Dim w As Single = f * me_width / Me.Width
        Dim sz As SizeF = New SizeF
        sz.Width = w
        sz.Height = w
        Me.Scale(sz)
        ScaleUI(w)
    End Sub

    Private Sub ScaleUI(ByVal f As Single)
        ' Scales fonts by the same relative factor, but only for controls directly on the form;
        ' only the bold style is carried into the new font.
        For Each ctl As Control In Me.Controls
            Dim s As String = ctl.Font.Name
            Dim fsze As Single = ctl.Font.Size
            If ctl.Font.Bold Then
                ctl.Font = New Font(s, f * fsze, FontStyle.Bold)
            Else
                ctl.Font = New Font(s, f * fsze)
            End If
        Next
        ' Centres the resized form in the working area of the primary screen.
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2
        Me.Refresh()
    End Sub
End Class
