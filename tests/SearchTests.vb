Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Jobs 2 to 6: the four search methods, over one or two data files.</summary>
Public Class SearchTests

    ''' <summary>
    ''' Gamma has one row and is not listed; the count is the files beyond the first in each group,
    ''' (3 − 1) + (2 − 1) = 3.
    ''' </summary>
    <Fact>
    Public Sub ByNameListsEachGroupOnceWithAnEmptyRowAfterIt()
        Using frm As stylesort.Form1 = Open()
            Dim d As String = NewFolder()
            CheckOneFile(frm, "RadioButton1", DataFile(d, Row("Alpha", d, "a1.sty"), Row("Alpha", d, "a2.sty"), Row("Alpha", d, "a3.sty"),
                                                  Row("Beta", d, "b1.sty"), Row("Beta", d, "b2.sty"), Row("Gamma", d, "g1.sty")))
            Assert.Equal({"a1.sty|a2.sty|a3.sty", "b1.sty|b2.sty"}, Groups(frm))
            Assert.Equal("Check Finished. 3 duplicates found.", Status(frm))
        End Using
    End Sub

    ''' <summary>
    ''' Sizes 100, 100 and 200 split Alpha into a pair and a single file; the single one is dropped,
    ''' so (2 − 1) = 1 duplicate.
    ''' </summary>
    <Fact>
    Public Sub ByNameAndSizeSplitsANameGroupBySize()
        Using frm As stylesort.Form1 = Open()
            Dim d As String = NewFolder()
            CheckOneFile(frm, "RadioButton2", DataFile(d, Row("Alpha", d, "a1.sty", "100"), Row("Alpha", d, "a2.sty", "100"), Row("Alpha", d, "a3.sty", "200")))
            Assert.Equal({"a1.sty|a2.sty"}, Groups(frm))
            Assert.Equal("Check Finished. 1 duplicates found.", Status(frm))
        End Using
    End Sub

    ''' <summary>
    ''' Row gives 26 fields (D, name, folder, file, size and 21 properties), and Take(24) cuts the
    ''' second row to 24.
    ''' </summary>
    <Fact>
    Public Sub ByNameAndSizeRefusesRowsWithFewerThan25Fields()
        Using frm As stylesort.Form1 = Open()
            Dim d As String = NewFolder()
            Dim shortRow As String = String.Join("|", Row("Alpha", d, "a2.sty").Split("|"c).Take(24))
            Dim answered As List(Of Form) = CheckOneFile(frm, "RadioButton2", DataFile(d, Row("Alpha", d, "a1.sty"), shortRow))
            Assert.Contains("Data File Error", Captions(answered))
            ' Even the valid first row is not listed, so a single bad row makes the whole file be
            ' refused.
            Assert.Empty(Rows(frm))
        End Using
    End Sub

    ''' <summary>
    ''' For a1, a2 and a3 the key is 100 − 1 − 1 = 98, because "p" and "q" are both one character
    ''' long; b1's key is 300 − 1 − 1 = 298, so b1 stands alone.
    ''' </summary>
    <Fact>
    Public Sub SeveralIdenticalPropertiesGroupsOnlyFilesEqualInEveryComparedColumn()
        Using frm As stylesort.Form1 = Open()
            Dim d As String = NewFolder()
            ' a3 has the same key (size less the lengths of columns 6 and 10) but other properties.
            CheckOneFile(frm, "RadioButton3", DataFile(d, Row("A", d, "a1.sty"), Row("B", d, "a2.sty"), Row("C", d, "a3.sty", "100", "q"),
                                                  Row("D", d, "b1.sty", "300")))
            Assert.Equal({"a1.sty|a2.sty"}, Groups(frm))
            Assert.Equal("Check Finished. 1 style files with several identical properties found.", Status(frm))
            ' Column 25 is compared too, so a row of exactly 25 fields is refused.
            Dim shortRow As String = String.Join("|", Row("E", d, "e1.sty").Split("|"c).Take(25))
            Assert.Contains("Data File Error", Captions(CheckOneFile(frm, "RadioButton3", DataFile(d, shortRow))))
            ' The refused file also clears the list left by the first check.
            Assert.Empty(Rows(frm))
        End Using
    End Sub

    ''' <summary>
    ''' ListBox2 index 1 picks the Main B part, as the status text confirms. s1 and s2 match from
    ''' the marker on despite different heads, s3 has the events reversed, s4 has only Main A, and
    ''' s5 has no marker.
    ''' </summary>
    <Fact>
    Public Sub IdenticalMainGroupsEqualFingerprintsOfTheChosenPartButNeverZero()
        Using frm As stylesort.Form1 = Open()
            Dim d As String = NewFolder()
            Dim part As String = "Main B" + Chr(200) + "ABCDEFG"
            Dim files() As String = {StyleFile(d, "s1.sty", "head" + part),
                                     StyleFile(d, "s2.sty", "other head" + part),
                                     StyleFile(d, "s3.sty", "Main B" + Chr(200) + "GFEDCBA"),
                                     StyleFile(d, "s4.sty", "Main A" + Chr(200) + "ABCDEFG"),
                                     StyleFile(d, "s5.sty", "no marker")}
            Member(frm, "RadioButton4").Checked = True
            Member(frm, "ListBox2").SelectedIndex = 1
            ' Row names S0 to S4 all differ and every size is 100, so only the fingerprint decides
            ' the groups.
            CheckOneFile(frm, "RadioButton4", DataFile(d, files.Select(Function(f, i) Row("S" & i, d, Path.GetFileName(f))).ToArray()))
            Assert.Equal({"s1.sty|s2.sty"}, Groups(frm))
            Assert.Equal("Check Finished. 1 style files with identical first 50 events in beginning of Main B part found.", Status(frm))
        End Using
    End Sub

    ''' <summary>
    ''' Calling the private steps by reflection skips both file dialogs; clearHash must run first so
    ''' that the two reads fill one empty store, which writeList12 then lists.
    ''' </summary>
    <Fact>
    Public Sub TwoFilesFindDuplicatesAcrossBoth()
        Using frm As stylesort.Form1 = Open()
            Dim d As String = NewFolder()
            Run(frm, "clearHash")
            Run(frm, "readDataFile12", DataFile(d, Row("Alpha", d, "a1.sty"), Row("Beta", d, "b1.sty")))
            ' Alpha appears once in each file, so the group can only form across the two files;
            ' Beta stays alone and is not listed.
            Run(frm, "readDataFile12", DataFile(d, Row("Alpha", d, "a2.sty")))
            Run(frm, "writeList12")
            Assert.Equal({"a1.sty|a2.sty"}, Groups(frm))
        End Using
    End Sub

    <Fact>
    Public Sub TwoFilesRefuseTheSameFileChosenTwice()
        Using frm As stylesort.Form1 = Open()
            Dim d As String = NewFolder()
            ' Both dialogs of Check Two Files accept this one preset name, so the same file is
            ' chosen twice.
            Member(frm, "OpenFileDialog1").FileName = DataFile(d, Row("Alpha", d, "a1.sty"), Row("Alpha", d, "a2.sty"))
            Dim answered As List(Of Form) = Answering(frm, Sub() Click(frm, "CheckTwoFilesToolStripMenuItem"))
            Assert.Equal("File Select Error", Captions(answered).Last())
            Assert.Equal("The same file selected twice", Status(frm))
            Assert.Empty(Rows(frm))
        End Using
    End Sub
End Class
