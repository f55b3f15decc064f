''' <summary>One test for each job in shared/jobs.md, in its order.</summary>
Public Class JobTests

    ''' <summary>
    ''' Seed colors are stored as R,G,B,A fractions of 255 and rounded, so 0.9 gives 229.5, which
    ''' becomes 230, and 0.1 gives 25.5, which becomes 26.
    ''' </summary>
    Private ReadOnly cScheme5Screen As Color = Color.FromArgb(255, 230, 191, 26)   ' "0.9,0.75,0.1,1"
    ''' <summary>
    ''' The alpha 0.5 gives 127.5, which becomes 128; 0.5 and 0.6 give 128 and 153 for green and
    ''' blue.
    ''' </summary>
    Private ReadOnly cScheme5Sheet As Color = Color.FromArgb(128, 26, 128, 153)    ' "0.1,0.5,0.6,0.5"

    <Fact>
    Public Sub Start_ShowsAboutFirstThenTheTitledWindow()
        SeedRegistry()
        Dim frmEditor As New FColorSchemeEditor()
        ' The starting values -1 and True differ from the expected 0 and False, so the asserts
        ' fail unless the fill actually ran.
        Dim iVersionsAtAbout As Integer = -1
        Dim bTimer As Boolean = True
        ' Answer is set up before Show because the About box is modal inside Show; the timer
        ' clicks OK from within that modal loop, and only then does Show return.
        Dim answered As Func(Of String) = Answer("OK", Sub(frmAbout)
                                                          iVersionsAtAbout = frmEditor.cbProductList.Items.Count
                                                          bTimer = DirectCast(frmAbout, FAbout).TimerEnabled
                                                      End Sub)
        Using frmEditor
            frmEditor.Show()
            Assert.Equal("FAbout", answered())
            ' No versions are listed when About is answered, so the About box comes before the
            ' product list is filled.
            Assert.Equal(0, iVersionsAtAbout)
            Assert.False(bTimer)
            Assert.Equal("Inventor Color Scheme Editor - Version 1.0.0", frmEditor.Text)
            Assert.True(frmEditor.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ProductVersions_ListsNineAndLaterAndSelectsTheFirst()
        Using frmEditor As FColorSchemeEditor = StartEditor()
            ' The items are sorted ordinally because the combo's own order is not asserted; 10.0
            ' sorts first because '1' comes before '9'. The seed's 8.0 key is left out.
            Assert.Equal({"registryversion10.0", "registryversion9.0"}, frmEditor.cbProductList.Items.Cast(Of String).OrderBy(Function(s) s, StringComparer.Ordinal))
            Assert.Equal(0, frmEditor.cbProductList.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub LoadVersion_ListsItsSchemesAndShowsTheFirst()
        Using frmEditor As FColorSchemeEditor = StartEditor()
            ' 2D is checked before the version loads so that the 3D assert at the end shows that
            ' loading a version resets the edit target.
            frmEditor.rad2DDocument.Checked = True
            frmEditor.cbProductList.SelectedItem = "registryversion10.0"
            Assert.Equal({"System(1) - Deep Blue", "System(3) - Forest", "System(5) - Millennium", "System(9) - Sky", "drafting"},
                         frmEditor.lstSchemeList.Items.Cast(Of String).OrderBy(Function(s) s, StringComparer.Ordinal))
            Assert.Equal(0, frmEditor.lstSchemeList.SelectedIndex)
            Assert.Equal(0, frmEditor.BindingContext(frmEditor.dsSchemeColor.ColorScheme).Position)
            ' The grid's screen color combo holds the Color built from the first row's stored ARGB
            ' integer.
            Assert.Equal(Color.FromArgb(Current(frmEditor).colScreenColor), Editor(Of ComboBox)(frmEditor, "rowcolScreenColor").SelectedItem)
            Assert.True(frmEditor.rad3DDocument.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub SelectScheme_ShowsItsValuesAndScreenColor()
        Using frmEditor As FColorSchemeEditor = StartEditor()
            SelectScheme(frmEditor, "System(5) - Millennium")
            Assert.Equal("5", Current(frmEditor).colSchemeName)
            Assert.Equal(cScheme5Screen, Editor(Of ComboBox)(frmEditor, "rowcolScreenColor").SelectedItem)
            ' The width 4 comes from the seed; it is the same dword the export test finds as
            ' 00000004.
            Assert.Equal(4D, Editor(Of NumericUpDown)(frmEditor, "rowcol3DThinLine").Value)
            Assert.Equal("C:\Textures\5.dds", Editor(Of TextBox)(frmEditor, "rowcolEnvironmentTexturePath").Text)
            ' In 3D mode the background panel follows the scheme's screen color.
            Assert.Equal(cScheme5Screen, frmEditor.pnlBackground.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub EditTarget_SwapsTheRowsAndTheBackground()
        Using frmEditor As FColorSchemeEditor = StartEditor()
            SelectScheme(frmEditor, "System(5) - Millennium")
            ' PerformClick on a radio button checks it and raises Click, as a user's click does.
            frmEditor.rad2DDocument.PerformClick()
            Assert.True(Editor(Of Control)(frmEditor, "rowcol2DSheetColor").Visible)
            Assert.False(Editor(Of Control)(frmEditor, "rowcolScreenColor").Visible)
            ' In 2D mode the panel shows the sheet color, with its alpha of 128.
            Assert.Equal(cScheme5Sheet, frmEditor.pnlBackground.BackColor)
            frmEditor.rad3DDocument.PerformClick()
            Assert.False(Editor(Of Control)(frmEditor, "rowcol2DSheetColor").Visible)
            Assert.True(Editor(Of Control)(frmEditor, "rowcolScreenColor").Visible)
            Assert.Equal(cScheme5Screen, frmEditor.pnlBackground.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub EditInGrid_StoresColorWidthAndTexture()
        Using frmEditor As FColorSchemeEditor = StartEditor()
            SelectScheme(frmEditor, "System(5) - Millennium")
            ' Choosing a color in the grid combo stores its ToArgb integer in the bound row at
            ' once, with no save.
            Editor(Of ComboBox)(frmEditor, "rowcolScreenColor").SelectedItem = Color.Teal
            Assert.Equal(Color.Teal.ToArgb(), Current(frmEditor).colScreenColor)
            Assert.Equal(Color.Teal.ToArgb(), frmEditor.pnlBackground.BackColor.ToArgb())
            Dim nudThin As NumericUpDown = Editor(Of NumericUpDown)(frmEditor, "rowcol3DThinLine")
            nudThin.Value = 7
            Assert.Equal(7, Current(frmEditor).col3DThinLine)
            ' The thin line width is capped at 10 in the grid.
            Assert.Equal(10D, nudThin.Maximum)
            Editor(Of TextBox)(frmEditor, "rowcolEnvironmentTexturePath").Text = "D:\sky.dds"
            Assert.Equal("D:\sky.dds", Current(frmEditor).colEnvironmentTexturePath)
        End Using
    End Sub

    <Fact>
    Public Sub FocusRow_LoadsThePreviewOrClearsItForText()
        Using frmEditor As FColorSchemeEditor = StartEditor()
            SelectScheme(frmEditor, "System(5) - Millennium")
            ' Setting FocusedRow directly stands in for a user focusing the row; the preview and
            ' slider then load that row's color and alpha.
            frmEditor.gridColorScheme.FocusedRow = frmEditor.rowcol2DSheetColor
            Assert.True(frmEditor.pbColor.Enabled)
            Assert.Equal(cScheme5Sheet, frmEditor.pbColor.BackColor)
            Assert.Equal(128, frmEditor.trkAlpha.Value)
            ' A text row has no color, so the preview is disabled and the slider is disabled and
            ' reset to 0.
            frmEditor.gridColorScheme.FocusedRow = frmEditor.rowcolEnvironmentTexturePath
            Assert.False(frmEditor.pbColor.Enabled)
            Assert.False(frmEditor.trkAlpha.Enabled)
            Assert.Equal(0, frmEditor.trkAlpha.Value)
        End Using
    End Sub

    <Fact>
    Public Sub ColorDialog_WritesItsColorIntoTheFocusedField()
        Using frmEditor As FColorSchemeEditor = StartEditor()
            SelectScheme(frmEditor, "System(5) - Millennium")
            frmEditor.gridColorScheme.FocusedRow = frmEditor.rowcolTriadXColor
            ' The dialog's color is preset, so clicking its OK returns exactly this color.
            frmEditor.ColorDialog.Color = Color.FromArgb(255, 10, 20, 30)
            Dim answered As Func(Of String) = Answer("OK")
            ' Raise calls the control's protected OnClick through reflection, which raises Click
            ' as a mouse click would.
            Raise(frmEditor.pbColor, "OnClick", EventArgs.Empty)
            ' A non-null name shows that a modal window with an OK button opened and was answered.
            Assert.NotNull(answered())
            Assert.Equal(Color.FromArgb(255, 10, 20, 30).ToArgb(), Current(frmEditor).colTriadXColor)
            Assert.Equal(Color.FromArgb(255, 10, 20, 30), Editor(Of ComboBox)(frmEditor, "rowcolTriadXColor").SelectedItem)
        End Using
    End Sub

    <Fact>
    Public Sub Translucency_StoresTheAlphaAsTheSliderMoves()
        Using frmEditor As FColorSchemeEditor = StartEditor()
            SelectScheme(frmEditor, "System(5) - Millennium")
            frmEditor.gridColorScheme.FocusedRow = frmEditor.rowcolScreenColor
            ' Red starts with alpha 255; the slider then replaces only the alpha, which gives
            ' FromArgb(100, Red).
            Editor(Of ComboBox)(frmEditor, "rowcolScreenColor").SelectedItem = Color.Red
            ' The keyboard and the mouse wheel move the slider without a MouseUp.
            frmEditor.trkAlpha.Value = 100
            Raise(frmEditor.trkAlpha, "OnScroll", EventArgs.Empty)
            Assert.Equal(100, frmEditor.pbColor.BackColor.A)
            Assert.Equal(Color.FromArgb(100, Color.Red).ToArgb(), Current(frmEditor).colScreenColor)
        End Using
    End Sub

    <Fact>
    Public Sub AddScheme_AppendsAndSelectsTheNamedScheme()
        Using frmEditor As FColorSchemeEditor = StartEditor()
            Dim iCount As Integer = frmEditor.lstSchemeList.Items.Count
            ' Answer must come before the click because PerformClick blocks while the add dialog
            ' is modal; fill types the name before OK is clicked.
            Answer("OK", Sub(frmAdd) DirectCast(frmAdd, FAddColorScheme).txtNewColorStyleName.Text = "Evening")
            frmEditor.cmdAdd.PerformClick()
            Assert.Equal(iCount + 1, frmEditor.lstSchemeList.Items.Count)
            Assert.Equal("Evening", frmEditor.lstSchemeList.SelectedItem)
            Assert.Equal("Evening", Current(frmEditor).colSchemeName)
            ' The data table gains a row along with the list entry.
            Assert.Equal(iCount + 1, frmEditor.dsSchemeColor.ColorScheme.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub RemoveScheme_Yes_DropsItAndItsKey()
        Using frmEditor As FColorSchemeEditor = StartEditor()
            SelectScheme(frmEditor, "System(5) - Millennium")
            Answer("Yes")
            frmEditor.cmdRemove.PerformClick()
            Assert.DoesNotContain("System(5) - Millennium", frmEditor.lstSchemeList.Items.Cast(Of String))
            ' The five seeded schemes minus the removed one leaves 4 rows.
            Assert.Equal(4, frmEditor.dsSchemeColor.ColorScheme.Rows.Count)
            ' The registry key goes at once on removal, with no Write.
            Assert.Null(Registry.CurrentUser.OpenSubKey(SchemesKey & "\5"))
        End Using
    End Sub

    <Fact>
    Public Sub Save_WritesEverySchemesValues()
        Using frmEditor As FColorSchemeEditor = StartEditor()
            SelectScheme(frmEditor, "System(5) - Millennium")
            Editor(Of ComboBox)(frmEditor, "rowcolScreenColor").SelectedItem = Color.Red
            Editor(Of NumericUpDown)(frmEditor, "rowcol3DThickLine").Value = 9
            Editor(Of TextBox)(frmEditor, "rowcolEnvironmentTexturePath").Text = "D:\sky.dds"
            ' The row is set directly with alpha 128, which saves as 128/255, written as
            ' 0.5019608.
            Current(frmEditor).colGridColor = Color.FromArgb(128, 255, 0, 0).ToArgb()
            frmEditor.cmdWrite.PerformClick()
            Using rkScheme As RegistryKey = Registry.CurrentUser.OpenSubKey(SchemesKey & "\5")
                ' Opaque red saves as "1,0,0,1", in the R,G,B,A order of fractions of 255.
                Assert.Equal("1,0,0,1", rkScheme.GetValue("ScreenColor"))
                Assert.Equal("1,0,0,0.5019608", rkScheme.GetValue("GridColor"))
                ' Widths are saved as DWORD values, not as text.
                Assert.Equal(9, rkScheme.GetValue("3DThickLine"))
                Assert.Equal(RegistryValueKind.DWord, rkScheme.GetValueKind("3DThickLine"))
                Assert.Equal("D:\sky.dds", rkScheme.GetValue("EnvironmentTexturePath"))
            End Using
            ' Scheme 1 was never edited, yet it holds all 51 values after the save, so Write
            ' stores every scheme and not only the selected one.
            Assert.Equal(51, Registry.CurrentUser.OpenSubKey(SchemesKey & "\1").GetValueNames().Length)
        End Using
    End Sub

    <Fact>
    Public Sub Refresh_DropsUnsavedEdits()
        Using frmEditor As FColorSchemeEditor = StartEditor()
            SelectScheme(frmEditor, "System(5) - Millennium")
            Editor(Of ComboBox)(frmEditor, "rowcolScreenColor").SelectedItem = Color.Red
            frmEditor.mnuRefresh.PerformClick()
            SelectScheme(frmEditor, "System(5) - Millennium")
            ' Refresh reloads from the registry and drops the unsaved red; the scheme is selected
            ' again before the row is read.
            Assert.Equal(cScheme5Screen.ToArgb(), Current(frmEditor).colScreenColor)
        End Using
    End Sub

    <Fact>
    Public Sub Exit_ClosesTheWindow()
        ' There is no Using, because Exit must close and dispose the shown window by itself.
        Dim frmEditor As FColorSchemeEditor = StartEditor()
        frmEditor.mnuExit.PerformClick()
        Assert.True(frmEditor.IsDisposed)
    End Sub

    <Fact>
    Public Sub RegistryExport_WritesTheVersionsSchemesToTheFile()
        ' A unique temp name keeps runs from reading each other's exports.
        Dim sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".reg")
        Using frmEditor As FColorSchemeEditor = StartEditor()
            SelectScheme(frmEditor, "System(5) - Millennium")
            Answer("Save", Sub(frmSave) TypeFileName(frmSave, sFile))
            frmEditor.mnuExport.PerformClick()
            ' The editor does not wait for regedit, so the file may be missing or partly written
            ' until every child process has exited.
            WaitForRegedit()
        End Using
        Dim sExport As String = IO.File.ReadAllText(sFile)
        Assert.StartsWith("Windows Registry Editor Version 5.00", sExport)
        ' The export covers the version's whole Schemes key, so scheme 5's subkey appears as its
        ' own bracketed header.
        Assert.Contains("[HKEY_CURRENT_USER\" & SchemesKey & "\5]", sExport)
        Assert.Contains("""ScreenColor""=""0.9,0.75,0.1,1""", sExport)
        ' DWORD values are written as eight lowercase hex digits.
        Assert.Contains("""3DThinLine""=dword:00000004", sExport)
        ' Lines that start with a quote are named values, not key headers or @ defaults; splitting
        ' on LF alone works whether lines end with CR LF or LF. The count is five schemes of 51
        ' values each when full, four fewer in the seed as exported.
        Assert.Equal(5 * 51 - 4, sExport.Split(ControlChars.Lf).Count(Function(s) s.StartsWith("""")))
    End Sub

    <Fact>
    Public Sub RegistryImport_BringsBackARemovedSchemeOnRefresh()
        Dim sFile As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".reg")
        Using frmEditor As FColorSchemeEditor = StartEditor()
            ' The snapshot is taken through the regedit stub itself before the removal; Regedit
            ' waits for it to exit.
            Regedit("/e " & Quoted(sFile) & " " & Quoted("HKEY_CURRENT_USER\" & SchemesKey))
            SelectScheme(frmEditor, "System(5) - Millennium")
            Answer("Yes")
            frmEditor.cmdRemove.PerformClick()
            Answer("Open", Sub(frmOpen) TypeFileName(frmOpen, sFile))
            frmEditor.mnuImport.PerformClick()
            WaitForRegedit()
            ' Import changes only the registry, so the grid shows the restored scheme only after a
            ' Refresh.
            frmEditor.mnuRefresh.PerformClick()
            SelectScheme(frmEditor, "System(5) - Millennium")
            Assert.Equal(cScheme5Screen.ToArgb(), Current(frmEditor).colScreenColor)
            Assert.Equal("C:\Textures\5.dds", Current(frmEditor).colEnvironmentTexturePath)
        End Using
    End Sub

    <Fact>
    Public Sub About_ShowsTheAboutBoxModally()
        Using frmEditor As FColorSchemeEditor = StartEditor()
            Dim answered As Func(Of String) = Answer("OK")
            frmEditor.mnuAbout.PerformClick()
            Assert.Equal("FAbout", answered())
        End Using
    End Sub

End Class
