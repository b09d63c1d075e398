Imports System.IO

''' <summary>Jobs 7 to 15: saving the list, choosing rows and working on the selected files.</summary>
Public Class ListTests

    ''' <summary>
    ''' Reads ListBox1's selected rows by reflection as a plain Integer array, so a test can compare
    ''' them with a literal such as {0, 4}.
    ''' </summary>
    Private Shared Function Selected(ByVal frm As Form) As Integer()
        Return CType(Member(frm, "ListBox1"), ListBox).SelectedIndices.Cast(Of Integer).ToArray()
    End Function

    ''' <summary>
    ''' Adds each index to the selection without clearing what was selected before, so several calls
    ''' build up one selection; an index past the last row makes SetSelected throw.
    ''' </summary>
    Private Shared Sub SelectRows(ByVal frm As Form, ByVal ParamArray indices() As Integer)
        For Each i As Integer In indices
            Member(frm, "ListBox1").SetSelected(i, True)
        Next
    End Sub

    ''' <summary>Style files in folder, listed in ListBox1 as one group.</summary>
    Private Shared Function ListGroup(ByVal frm As Form, ByVal folder As String, ByVal ParamArray names() As String) As String()
        ' Each file holds its own name as content, so a copy test can tell by reading the target
        ' which source it came from.
        Dim paths() As String = names.Select(Function(n) StyleFile(folder, n, n)).ToArray()
        Rows(frm).AddRange(paths)
        ' The empty row closes the group, in the same form that Groups parses; the returned paths
        ' keep the order of names, so a(0) is the first row.
        Rows(frm).Add("")
        Return paths
    End Function

    ''' <summary>
    ''' Answering accepts the save dialog, and the test expects the list in Duplicates.txt inside
    ''' the preset folder; empty rows come back as blank lines, so the group breaks survive saving.
    ''' </summary>
    <Fact>
    Public Sub SaveListWritesEachRowWithGroupsApart()
        Using frm As stylesort.Form1 = Open()
            Dim d As String = NewFolder()
            ' The rows are only strings, and no file behind them has to exist for the list to be
            ' saved.
            Rows(frm).AddRange({"/s/a1.sty", "/s/a2.sty", "", "/s/b1.sty", "/s/b2.sty", ""})
            Member(frm, "SaveFileDialog1").InitialDirectory = d
            Answering(frm, Sub() Click(frm, "SaveListToFileToolStripMenuItem"))
            Dim saved As String = Path.Combine(d, "Duplicates.txt")
            Assert.Equal({"/s/a1.sty", "/s/a2.sty", "", "/s/b1.sty", "/s/b2.sty", ""}, File.ReadAllLines(saved))
            Assert.Equal("List written to file " + saved, Status(frm))
        End Using
    End Sub

    ''' <summary>
    ''' The folder dialog takes the preset SelectedPath when Answering accepts it, and the chosen
    ''' folder must reach both the sFolder field and Label4's text.
    ''' </summary>
    <Fact>
    Public Sub SelectFolderSetsTheCSF()
        Using frm As stylesort.Form1 = Open()
            Dim d As String = NewFolder()
            Member(frm, "FolderBrowserDialog1").SelectedPath = d
            Answering(frm, Sub() Click(frm, "Button10"))
            Assert.Equal(d, Member(frm, "sFolder"))
            Assert.Equal(d, Member(frm, "Label4").Text)
        End Using
    End Sub

    ''' <summary>
    ''' With no folder set, Button1 only shows a message box and selects nothing; with "/csf" set,
    ''' rows 0 and 4 are chosen, and the "/other" rows and empty separators are not.
    ''' </summary>
    <Fact>
    Public Sub SelectListedInCSFSelectsRowsUnderTheFolderOrAsksForOne()
        Using frm As stylesort.Form1 = Open()
            Rows(frm).AddRange({"/csf/a.sty", "/other/a.sty", "", "/other/b.sty", "/csf/b.sty", ""})
            Assert.Equal({"Folder Select Status"}, Captions(Answering(frm, Sub() Click(frm, "Button1"))))
            Assert.Equal("Folder Not Selected", Status(frm))
            Assert.Empty(Selected(frm))
            SetMember(frm, "sFolder", "/csf")
            ' This click is not wrapped in Answering because no message box is expected now that a
            ' folder is set; if one opened, nothing would answer it.
            Click(frm, "Button1")
            Assert.Equal({0, 4}, Selected(frm))
        End Using
    End Sub

    ''' <summary>
    ''' Groups a1 a2 a3 and b1 b2 leave their last rows, 2 and 5, unselected, as well as the empty
    ''' rows 3 and 6, which gives {0, 1, 4}.
    ''' </summary>
    <Fact>
    Public Sub SelectAllButOneLeavesTheLastOfEachGroup()
        Using frm As stylesort.Form1 = Open()
            Rows(frm).AddRange({"a1", "a2", "a3", "", "b1", "b2", ""})
            Click(frm, "Button8")
            Assert.Equal({0, 1, 4}, Selected(frm))
        End Using
    End Sub

    <Fact>
    Public Sub UnselectAllClearsTheSelection()
        Using frm As stylesort.Form1 = Open()
            Rows(frm).AddRange({"a1", "a2", ""})
            SelectRows(frm, 0, 1)
            Click(frm, "Button4")
            Assert.Empty(Selected(frm))
        End Using
    End Sub

    <Fact>
    Public Sub ClearListEmptiesIt()
        Using frm As stylesort.Form1 = Open()
            Rows(frm).AddRange({"a1", "a2", ""})
            ' Clearing removes the empty separator rows too, so the whole collection ends up
            ' empty.
            Click(frm, "Button6")
            Assert.Empty(Rows(frm))
            Assert.Equal("List cleared", Status(frm))
        End Using
    End Sub

    ''' <summary>
    ''' Answering's default OK confirms the delete; the group that is left keeps its closing empty
    ''' row, so Groups still reports "a3.sty" as a closed group.
    ''' </summary>
    <Fact>
    Public Sub DeleteSelectedRemovesTheFilesAndTheirRows()
        Using frm As stylesort.Form1 = Open()
            Dim a() As String = ListGroup(frm, NewFolder(), "a1.sty", "a2.sty", "a3.sty")
            SelectRows(frm, 0, 1)
            Assert.Equal({"Confirm File Delete"}, Captions(Answering(frm, Sub() Click(frm, "Button2"))))
            Assert.False(File.Exists(a(0)) Or File.Exists(a(1)))
            Assert.True(File.Exists(a(2)))
            Assert.Equal({"a3.sty"}, Groups(frm))
            Assert.Equal("Delete Finished", Status(frm))
        End Using
    End Sub

    ''' <summary>
    ''' No dialog is expected because the target folder is new and empty, so the click runs without
    ''' Answering.
    ''' </summary>
    <Fact>
    Public Sub CopySelectedCopiesIntoTheCSF()
        Using frm As stylesort.Form1 = Open()
            Dim a() As String = ListGroup(frm, NewFolder(), "a1.sty", "a2.sty")
            Dim target As String = NewFolder()
            SetMember(frm, "sFolder", target)
            SelectRows(frm, 0)
            Click(frm, "Button9")
            Assert.Equal("a1.sty", File.ReadAllText(Path.Combine(target, "a1.sty")))
            Assert.True(File.Exists(a(0)))
            ' Copying leaves the list as it was: both rows stay in their group.
            Assert.Equal({"a1.sty|a2.sty"}, Groups(frm))
            Assert.Equal("Move / Copy Operation Finished", Status(frm))
        End Using
    End Sub

    <Fact>
    Public Sub CopyNeedsACSFAndReplacesAnExistingTargetOnlyWhenConfirmed()
        Using frm As stylesort.Form1 = Open()
            ' The returned paths are not needed here; only the rows and files this call creates
            ' are.
            ListGroup(frm, NewFolder(), "a1.sty", "a2.sty")
            SelectRows(frm, 0)
            ' The freshly opened form has no folder set yet, so the first copy only asks for one.
            Assert.Equal({"Folder Select Status"}, Captions(Answering(frm, Sub() Click(frm, "Button9"))))
            Dim target As String = NewFolder()
            Dim existing As String = StyleFile(target, "a1.sty", "old")
            SetMember(frm, "sFolder", target)
            ' The target already holds a1.sty with content "old": Cancel must keep it, and OK must
            ' overwrite it with the source's content "a1.sty".
            Answering(frm, Sub() Click(frm, "Button9"), DialogResult.Cancel)
            Assert.Equal("old", File.ReadAllText(existing))
            Answering(frm, Sub() Click(frm, "Button9"), DialogResult.OK)
            Assert.Equal("a1.sty", File.ReadAllText(existing))
        End Using
    End Sub

    ''' <summary>
    ''' Unlike copying, moving also drops the moved rows 0 and 1, which leaves only a3's group.
    ''' </summary>
    <Fact>
    Public Sub MoveSelectedMovesIntoTheCSFAndDropsTheRows()
        Using frm As stylesort.Form1 = Open()
            Dim a() As String = ListGroup(frm, NewFolder(), "a1.sty", "a2.sty", "a3.sty")
            Dim target As String = NewFolder()
            SetMember(frm, "sFolder", target)
            SelectRows(frm, 0, 1)
            Click(frm, "Button7")
            Assert.True(File.Exists(Path.Combine(target, "a1.sty")) And File.Exists(Path.Combine(target, "a2.sty")))
            Assert.False(File.Exists(a(0)) Or File.Exists(a(1)))
            Assert.Equal({"a3.sty"}, Groups(frm))
        End Using
    End Sub
End Class
