''' <summary>The rules, branches and error paths that the jobs rest on.</summary>
Public Class RuleTests

    Private Function Scheme(ByVal frmEditor As FColorSchemeEditor, ByVal name As String) As XMLSchemaColor.ColorSchemeRow
        ' Single throws when no row, or more than one, has the name, so a lost or duplicated
        ' scheme fails the test.
        Return frmEditor.dsSchemeColor.ColorScheme.Cast(Of XMLSchemaColor.ColorSchemeRow).Single(Function(rw) rw.colSchemeName = name)
    End Function

    <Fact>
    Public Sub VersionFilter_KeepsASingleVersionKey()
        SeedRegistry()
        Using rkInventor As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Autodesk\Inventor", True)
            ' Only 10.0 is left; these mixed-case names reach the same keys that the combo lists
            ' in lowercase, because registry key names ignore case.
            rkInventor.DeleteSubKeyTree("RegistryVersion8.0")
            rkInventor.DeleteSubKeyTree("RegistryVersion9.0")
        End Using
        ' Answer is set before Show because Show opens the modal About box.
        Answer("OK")
        Using frmEditor As New FColorSchemeEditor()
            frmEditor.Show()
            Assert.Equal({"registryversion10.0"}, frmEditor.cbProductList.Items.Cast(Of String))
            ' The single version is selected automatically, so its five schemes load without a
            ' click.
            Assert.Equal(5, frmEditor.lstSchemeList.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SaveAndRefresh_KeepColorsWithAlpha_AndAbsentValuesReadAsZero()
        ' Components 1 and 254 sit near both ends of the range and alpha 128 is half, so each must
        ' survive a round trip through text fractions of 255.
        Dim cTranslucent As Color = Color.FromArgb(128, 1, 127, 254)
        Using frmEditor As FColorSchemeEditor = StartEditor()
            SelectScheme(frmEditor, "drafting")
            ' The seed gives drafting no value for these fields, so they read as 0 or as an empty
            ' string.
            Assert.Equal(0, Current(frmEditor).colScreenColor)
            Assert.Equal(0, Current(frmEditor).col3DThickLine)
            Assert.Equal("", Current(frmEditor).colEnvironmentTexturePath)
            Current(frmEditor).colTriadXColor = cTranslucent.ToArgb()
            frmEditor.cmdWrite.PerformClick()
            frmEditor.mnuRefresh.PerformClick()
            ' Scheme looks the row up by name because Refresh may leave a different scheme
            ' selected.
            Assert.Equal(cTranslucent.ToArgb(), Scheme(frmEditor, "drafting").colTriadXColor)
            Assert.Equal(0, Scheme(frmEditor, "drafting").colGridColor)
            Assert.Equal("", Scheme(frmEditor, "drafting").colEnvironmentTexturePath)
        End Using
    End Sub

    <Fact>
    Public Sub AddedSchemes_SaveWithDefaults_AndAnUnsavedOneIsRemovedWithoutError()
        Using frmEditor As FColorSchemeEditor = StartEditor()
            SelectScheme(frmEditor, "System(5) - Millennium")
            Answer("OK", Sub(frmAdd) DirectCast(frmAdd, FAddColorScheme).txtNewColorStyleName.Text = "Saved")
            frmEditor.cmdAdd.PerformClick()
            frmEditor.cmdWrite.PerformClick()
            Using rkSaved As RegistryKey = Registry.CurrentUser.OpenSubKey(SchemesKey & "\Saved")
                ' A newly added scheme is saved with zeros: "0,0,0,0" for colors, 0 for widths and
                ' an empty texture path.
                Assert.Equal("0,0,0,0", rkSaved.GetValue("ScreenColor"))
                Assert.Equal(0, rkSaved.GetValue("3DThinLine"))
                Assert.Equal("", rkSaved.GetValue("EnvironmentTexturePath"))
            End Using
            Answer("OK", Sub(frmAdd) DirectCast(frmAdd, FAddColorScheme).txtNewColorStyleName.Text = "Unsaved")
            frmEditor.cmdAdd.PerformClick()
            Answer("Yes")
            ' Unsaved has no registry key yet, so removing it must not fail on the missing key.
            frmEditor.cmdRemove.PerformClick()
            Assert.DoesNotContain("Unsaved", frmEditor.lstSchemeList.Items.Cast(Of String))
            ' Five seeded schemes plus Saved makes six; Unsaved is gone.
            Assert.Equal(6, frmEditor.dsSchemeColor.ColorScheme.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub CancelInAddAndNoInRemove_ChangeNothing()
        Using frmEditor As FColorSchemeEditor = StartEditor()
            SelectScheme(frmEditor, "System(5) - Millennium")
            ' The name is typed before Cancel, so no scheme must be added even with a name in the
            ' box.
            Answer("Cancel", Sub(frmAdd) DirectCast(frmAdd, FAddColorScheme).txtNewColorStyleName.Text = "Dropped")
            frmEditor.cmdAdd.PerformClick()
            Answer("No")
            frmEditor.cmdRemove.PerformClick()
            Assert.Equal(5, frmEditor.lstSchemeList.Items.Count)
            Assert.Equal(5, frmEditor.dsSchemeColor.ColorScheme.Rows.Count)
            ' After No, scheme 5's key is still in the registry.
            Assert.NotNull(Registry.CurrentUser.OpenSubKey(SchemesKey & "\5"))
        End Using
    End Sub

End Class
