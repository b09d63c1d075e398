Imports System.IO
Imports System.Reflection

''' <summary>
''' Drives the real Form1 as a user would: opens it, clicks its menus and buttons, answers the
''' dialogs and message boxes it shows, and reaches its private members by reflection.
''' </summary>
Friend Module Ui
    ''' <summary>The tests' own user folder, so the zoom file they write stays apart from the user's.</summary>
    Friend ReadOnly UserFolder As String = NewFolder()

    Friend Function NewFolder() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(d)
        Return d
    End Function

    Friend Function Open() As stylesort.Form1
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", UserFolder)
        Dim frm As New stylesort.Form1()
        frm.Show()
        Return frm
    End Function

    ''' <summary>Clicks the button or menu item that Form1 holds under name.</summary>
    Friend Sub Click(ByVal frm As Form, ByVal name As String)
        Member(frm, name).PerformClick()
    End Sub

    Private Function Find(ByVal obj As Object, ByVal name As String) As MemberInfo
        Return obj.GetType().GetMember(name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance)(0)
    End Function

    Friend Function Member(ByVal obj As Object, ByVal name As String) As Object
        Dim m As MemberInfo = Find(obj, name)
        If TypeOf m Is FieldInfo Then Return CType(m, FieldInfo).GetValue(obj)
        Return CType(m, PropertyInfo).GetValue(obj)
    End Function

    Friend Sub SetMember(ByVal obj As Object, ByVal name As String, ByVal value As Object)
        CType(Find(obj, name), FieldInfo).SetValue(obj, value)
    End Sub

    Friend Sub Run(ByVal obj As Object, ByVal name As String, ByVal ParamArray args() As Object)
        CType(Find(obj, name), MethodInfo).Invoke(obj, args)
    End Sub

    ''' <summary>
    ''' Runs action and answers every window that opens beside frm meanwhile: a message box with
    ''' answer, any other dialog with its accept button (a file or folder dialog takes the choice
    ''' preset on it). Returns the windows answered, in order.
    ''' </summary>
    Friend Function Answering(ByVal frm As Form, ByVal action As Action, Optional ByVal answer As DialogResult = DialogResult.OK) As List(Of Form)
        Dim seen As New List(Of Form)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each o As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If o Is frm OrElse Not o.Visible Then Continue For
                                   seen.Add(o)
                                   If o.GetType().Name = "MessageBoxForm" Then o.DialogResult = answer Else o.AcceptButton.PerformClick()
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
        End Try
        Return seen
    End Function

    Friend Function Captions(ByVal windows As List(Of Form)) As String()
        Return windows.Select(Function(o) o.Text).ToArray()
    End Function

    Friend Function Status(ByVal frm As Form) As String
        Return Member(frm, "StatusBar1").Text
    End Function

    Friend Function Rows(ByVal frm As Form) As ListBox.ObjectCollection
        Return Member(frm, "ListBox1").Items
    End Function

    ''' <summary>
    ''' ListBox1's groups, each as its file names sorted and joined by "|", in sorted order. A group
    ''' is closed by an empty row; rows left without one come last, marked "unclosed:".
    ''' </summary>
    Friend Function Groups(ByVal frm As Form) As String()
        Dim result As New List(Of String)
        Dim group As New List(Of String)
        For Each row As String In Rows(frm)
            If row = "" Then
                result.Add(String.Join("|", group.OrderBy(Function(s) s)))
                group.Clear()
            Else
                group.Add(Path.GetFileName(row))
            End If
        Next
        result.Sort()
        If group.Count > 0 Then result.Add("unclosed:" + String.Join("|", group))
        Return result.ToArray()
    End Function

    ''' <summary>
    ''' A data row of the catalogue export: "D", the style name, the folder and file name that
    ''' joined give the path, the size, then 21 property fields (columns 5 to 25).
    ''' </summary>
    Friend Function Row(ByVal name As String, ByVal folder As String, ByVal file As String, Optional ByVal size As String = "100", Optional ByVal props As String = "p") As String
        Return "D|" + name + "|" + folder + "/|" + file + "|" + size + "|" + String.Join("|", Enumerable.Repeat(props, 21))
    End Function

    Friend Function DataFile(ByVal folder As String, ByVal ParamArray rows() As String) As String
        Dim p As String = Path.Combine(folder, Path.GetRandomFileName() + ".csv")
        File.WriteAllLines(p, rows)
        Return p
    End Function

    ''' <summary>Writes a style file whose characters are its bytes.</summary>
    Friend Function StyleFile(ByVal folder As String, ByVal name As String, ByVal content As String) As String
        Dim p As String = Path.Combine(folder, name)
        File.WriteAllBytes(p, System.Text.Encoding.GetEncoding(28591).GetBytes(content))
        Return p
    End Function

    ''' <summary>File > Check One File on data with the search method in radio checked.</summary>
    Friend Function CheckOneFile(ByVal frm As Form, ByVal radio As String, ByVal data As String) As List(Of Form)
        Member(frm, radio).Checked = True
        Member(frm, "OpenFileDialog1").FileName = data
        Return Answering(frm, Sub() Click(frm, "CheckOneFileToolStripMenuItem"))
    End Function
End Module
