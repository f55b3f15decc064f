Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the editor as a user does: on the registry that stubs/seed.reg seeds through the regedit
''' stand-in, which is put on PATH, with the modal windows answered by clicking their buttons.
''' </summary>
Friend Module Driver

    Friend Const SchemesKey As String = "Software\Autodesk\Inventor\registryversion10.0\System\Preferences\ColorSchemes\Schemes"
    Private ReadOnly sStubs As String = FindStubs()

    Private Function FindStubs() As String
        Dim sDir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.Directory.Exists(IO.Path.Combine(sDir, "stubs"))
            sDir = IO.Path.GetDirectoryName(sDir.TrimEnd(IO.Path.DirectorySeparatorChar))
        Loop
        Dim sRegedit As String = IO.Path.Combine(sDir, "stubs", "regedit")
        Environment.SetEnvironmentVariable("PATH", sRegedit & IO.Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Return IO.Path.Combine(sDir, "stubs")
    End Function

    ''' <summary>Replaces the CAD program's keys by the seed.</summary>
    Friend Sub SeedRegistry()
        Registry.CurrentUser.DeleteSubKeyTree("Software\Autodesk", False)
        Regedit(Quoted(IO.Path.Combine(sStubs, "seed.reg")))
    End Sub

    Friend Sub Regedit(ByVal args As String)
        Process.Start("regedit", args).WaitForExit()
    End Sub

    Friend Function Quoted(ByVal text As String) As String
        Return Chr(34) & text & Chr(34)
    End Function

    ''' <summary>
    ''' The editor starts regedit without waiting for it; this waits until the test's process has no
    ''' child process left.
    ''' </summary>
    Friend Sub WaitForRegedit()
        Dim sSelf As String = Process.GetCurrentProcess().Id.ToString()
        Dim dtEnd As Date = Now.AddSeconds(60)
        Do While Now < dtEnd AndAlso IO.Directory.GetDirectories("/proc").Any(Function(sDir) ParentOf(sDir) = sSelf)
            Thread.Sleep(50)
        Loop
    End Sub

    Private Function ParentOf(ByVal procDir As String) As String
        Try
            ' /proc/N/stat reads "N (name) state ppid ...", and the name may hold spaces.
            Dim sStat As String = IO.File.ReadAllText(IO.Path.Combine(procDir, "stat"))
            Return sStat.Substring(sStat.LastIndexOf(")") + 2).Split(" "c)(1)
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>Seeds the registry and starts the editor, answering the About box with OK.</summary>
    Friend Function StartEditor() As FColorSchemeEditor
        SeedRegistry()
        Dim frmEditor As New FColorSchemeEditor()
        Answer("OK")
        frmEditor.Show()
        Application.DoEvents()
        Return frmEditor
    End Function

    ''' <summary>
    ''' Answers the next modal window that has a button captioned caption: fill, the user's typing,
    ''' runs first, then the button is clicked. Returns the window's type name once it is answered.
    ''' </summary>
    Friend Function Answer(ByVal caption As String, Optional ByVal fill As Action(Of Form) = Nothing) As Func(Of String)
        Dim sAnswered As String = Nothing
        Dim tmrAnswer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler tmrAnswer.Tick,
            Sub()
                For Each frmOpen As Form In Application.OpenForms.Cast(Of Form).ToList()
                    Dim btnAnswer As Button = FindButton(frmOpen, caption)
                    If frmOpen.Modal AndAlso frmOpen.Visible AndAlso btnAnswer IsNot Nothing Then
                        tmrAnswer.Stop()
                        sAnswered = frmOpen.GetType().Name
                        If fill IsNot Nothing Then fill(frmOpen)
                        btnAnswer.PerformClick()
                        Return
                    End If
                Next
            End Sub
        tmrAnswer.Start()
        Return Function() sAnswered
    End Function

    ''' <summary>Types a path into the file name box of a file dialog.</summary>
    Friend Sub TypeFileName(ByVal frmDialog As Form, ByVal path As String)
        frmDialog.Controls.OfType(Of ComboBox).Single(Function(cb) cb.DropDownStyle = ComboBoxStyle.DropDown).Text = path
    End Sub

    Private Function FindButton(ByVal parent As Control, ByVal caption As String) As Button
        For Each ctlChild As Control In parent.Controls
            If TypeOf ctlChild Is Button AndAlso ctlChild.Text.Replace("&", "") = caption Then Return DirectCast(ctlChild, Button)
            Dim btnFound As Button = FindButton(ctlChild, caption)
            If btnFound IsNot Nothing Then Return btnFound
        Next
        Return Nothing
    End Function

    ''' <summary>The editor control of a grid row, found by the row's name.</summary>
    Friend Function Editor(Of T As Control)(ByVal frmEditor As FColorSchemeEditor, ByVal rowName As String) As T
        Return DirectCast(frmEditor.gridColorScheme.Controls.Find(rowName, True).Single(), T)
    End Function

    ''' <summary>The scheme row that the grid shows.</summary>
    Friend Function Current(ByVal frmEditor As FColorSchemeEditor) As XMLSchemaColor.ColorSchemeRow
        Return DirectCast(frmEditor.BindingContext(frmEditor.dsSchemeColor.ColorScheme).Current, DataRowView).Row
    End Function

    ''' <summary>Selects a version in the combo and a scheme in the list, as clicks do.</summary>
    Friend Sub SelectScheme(ByVal frmEditor As FColorSchemeEditor, ByVal label As String)
        frmEditor.cbProductList.SelectedItem = "registryversion10.0"
        frmEditor.lstSchemeList.SelectedItem = label
    End Sub

    ''' <summary>Raises a control's event as the user's mouse does, e.g. OnClick.</summary>
    Friend Sub Raise(ByVal target As Control, ByVal onEvent As String, ByVal e As EventArgs)
        target.GetType().GetMethod(onEvent, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

End Module
