Imports System.IO
Imports System.Reflection
Imports System.Threading

''' <summary>Jobs 1, 16, 17 and 19 to 21: the start, exit, zoom and the Help menu.</summary>
Public Class WindowTests

    ''' <summary>
    ''' The form runs with XDG_CONFIG_HOME set to UserFolder, so the saved zoom step is expected at
    ''' this path below it.
    ''' </summary>
    Private Shared ReadOnly ZoomFile As String = Path.Combine(UserFolder, "styletools", "StyleDuplicateManagerUI.ini")

    ''' <summary>
    ''' The saved step "2" must make the startup form wider than a fresh Form1 at the default size;
    ''' deleting the file afterwards lets later tests start unzoomed.
    ''' </summary>
    <Fact>
    Public Sub StartOpensForm1WithTheSavedZoomStep()
        ' Open is not used here, so the variable has to be set by hand before the form reads its
        ' zoom file.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", UserFolder)
        Directory.CreateDirectory(Path.GetDirectoryName(ZoomFile))
        File.WriteAllText(ZoomFile, "2")
        Try
            ' Passing True allows the non-public constructor of MyApplication; OnCreateMainForm
            ' then builds the form the way the real start does.
            Dim app As Object = Activator.CreateInstance(GetType(stylesort.Form1).Assembly.GetType("stylesort.My.MyApplication"), True)
            Run(app, "OnCreateMainForm")
            Using frm As stylesort.Form1 = Member(app, "MainForm")
                frm.Show()
                Assert.True(frm.Width > New stylesort.Form1().Width)
            End Using
        Finally
            File.Delete(ZoomFile)
        End Try
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        ' No Using block: clicking Exit closes the shown form, and that must dispose it.
        Dim frm As stylesort.Form1 = Open()
        Click(frm, "Button3")
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub ZoomScalesWindowAndFontsAndSavesTheStep()
        Using frm As stylesort.Form1 = Open()
            Dim width As Integer = frm.Width
            Dim font As Single = Member(frm, "ListBox1").Font.Size
            Try
                Click(frm, "LargerToolStripMenuItem")
                Assert.True(frm.Width > width)
                Assert.True(Member(frm, "ListBox1").Font.Size > font)
                ' After one click on Larger, the zoom file must hold the step "2".
                Assert.Equal("2", File.ReadAllText(ZoomFile))
            Finally
                File.Delete(ZoomFile)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub HelpContentsHandsAnExistingSdmChmToTheHelpViewer()
        Dim d As String = NewFolder()
        Dim viewer As String = Path.Combine(d, "viewer")
        Dim record As String = Path.Combine(d, "given")
        File.WriteAllText(viewer, "#!/bin/sh" + vbLf + "echo ""$PWD/$1"" > " + record + vbLf)
        ' Without the execute bit, the script could not be started as the help viewer.
        Process.Start("chmod", "+x " + viewer).WaitForExit()
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
        Try
            Using frm As stylesort.Form1 = Open()
                Click(frm, "HelpContentsToolStripMenuItem")
            End Using
            ' The viewer runs apart from the test, so the test polls for up to 50 × 100 ms, which
            ' is 5 seconds.
            For i As Integer = 1 To 50
                If File.Exists(record) Then Exit For
                Thread.Sleep(100)
            Next
            Dim given As String = File.ReadAllText(record).Trim()
            Assert.EndsWith("sdm.chm", given)
            Assert.True(File.Exists(given))
        Finally
            Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub RegistrationOpensLargerAtALargerViewSize()
        Using frm As stylesort.Form1 = Open()
            ' Single() requires the menu to open exactly one window, the Registration dialog.
            Dim normal As Form = Answering(frm, Sub() Click(frm, "RegistrationToolStripMenuItem")).Single()
            Click(frm, "LargerToolStripMenuItem")
            Dim larger As Form = Answering(frm, Sub() Click(frm, "RegistrationToolStripMenuItem")).Single()
            ' The zoom file is deleted before the asserts, so a failing assert cannot leave later
            ' tests zoomed.
            File.Delete(ZoomFile)
            Assert.Equal("Registration", normal.Text)
            Assert.True(larger.Width > normal.Width And larger.Controls(0).Font.Size > normal.Controls(0).Font.Size)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsVersionCopyrightMailAndHomePage()
        Using frm As stylesort.Form1 = Open()
            Dim about As Form = Answering(frm, Sub() Click(frm, "AboutToolStripMenuItem")).Single()
            Dim shown() As String = about.Controls.Cast(Of Control).Select(Function(c) c.Text).ToArray()
            ' The About box must show the assembly's informational version behind "Version ".
            Dim version As String = GetType(stylesort.Form1).Assembly.GetCustomAttribute(Of AssemblyInformationalVersionAttribute)().InformationalVersion
            Assert.Contains("Version " + version, shown)
            For Each given As String In {"copyright", "mail", "hp"}
                Assert.Contains(Member(frm, given), shown)
            Next
            ' Answering clicked the dialog's accept button, which must leave it closed.
            Assert.False(about.Visible)
        End Using
    End Sub
End Class
