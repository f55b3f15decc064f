''' <summary>
''' Edits display color schemes stored under the current user's registry, one set of schemes per
''' installed application version. On load, the version keys are listed. Selecting one reads every
''' scheme subkey into the ColorScheme table of dsSchemeColor, turning comma-separated fractional
''' RGBA strings into ARGB integers. The scheme list box holds one entry per table row, in the same
''' order, and its index sets the BindingContext position that the grid, the color swatch pbColor
''' and the alpha slider trkAlpha all read and write. Write converts every row back to strings and
''' saves it, while Remove deletes a scheme's registry key at once.
''' </summary>
Public Class FColorSchemeEditor
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Builds the window title, shows the about box and fills the version combo box. Setting the
    ''' first combo entry at the end raises cbProductList_SelectedIndexChanged, which loads that
    ''' version's schemes, so the list and grid are populated only after this step.
    ''' </summary>
    Private Sub ColorSchemeEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sKeyNames() As String
        Dim dProductID As Double
        Dim iCounter As Integer
        Dim rkEntry As Microsoft.Win32.RegistryKey

        ' The title shows the major, minor and build parts of this assembly's file version, for
        ' example "... - Version 2.1.40".
        Text = "Inventor Color Scheme Editor" & " - Version " & Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMajorPart & "." _
                    & Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMinorPart & "." _
                    & Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileBuildPart
        ' ShowDialog is modal, so loading pauses here until the about box is closed and only then
        ' reads the registry.
        Dim frmAbout As New FAbout()
        frmAbout.TimerEnabled = False
        frmAbout.ShowDialog()

        ' The key is opened read-only and must exist. If it is missing, OpenSubKey returns Nothing
        ' and the next line throws.
        rkEntry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Autodesk\Inventor")
        sKeyNames = rkEntry.GetSubKeyNames()

        For iCounter = 0 To sKeyNames.GetUpperBound(0)
            If sKeyNames(iCounter).StartsWith("RegistryVersion", StringComparison.OrdinalIgnoreCase) Then
                ' "RegistryVersion" is 15 characters long, so Substring(15) is the version suffix.
                ' For "RegistryVersion10.0", Val("10.0") gives 10 and the key is listed. For
                ' "RegistryVersion8.0", Val gives 8 and the key is skipped. Val reads up to the
                ' first non-numeric character and gives 0 for an empty suffix.
                dProductID = Val(sKeyNames(iCounter).Substring(15))
                If dProductID >= 9 Then
                    cbProductList.Items.Add(sKeyNames(iCounter))
                End If
            End If
        Next iCounter
        rkEntry.Close()
        ' At least one version key must have passed the filter, or setting index 0 throws
        ' ArgumentOutOfRangeException.
        cbProductList.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Replaces the contents of the ColorScheme table with one row per subkey of the version's
    ''' Schemes key, in the order GetSubKeyNames returns them. That order is also the order
    ''' cbProductList_SelectedIndexChanged gives the list box, which keeps list index and table row
    ''' index in step.
    ''' </summary>
    Private Sub ReadColorSchemes(ByVal Product As String)
        Dim sKeyNames() As String
        Dim lEntry As Integer
        Dim rsCSEntry As XMLSchemaColor.ColorSchemeRow
        Dim rkEntry As Microsoft.Win32.RegistryKey
        Dim rkScheme As Microsoft.Win32.RegistryKey
        Dim sColorSchemesKey As String
        Dim dstColor As XMLSchemaColor.ColorSchemeDataTable
        dstColor = dsSchemeColor.ColorScheme
        ' Clearing first keeps a version switch or a refresh from mixing schemes of two versions,
        ' and it drops any unsaved edits.
        dstColor.Rows.Clear()
        sColorSchemesKey = "Software\Autodesk\Inventor\" & Product & "\System\Preferences\ColorSchemes\Schemes"
        rkEntry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(sColorSchemesKey)
        sKeyNames = rkEntry.GetSubKeyNames
        For lEntry = 0 To sKeyNames.GetUpperBound(0)
            ' NewRow only creates a detached row. It joins the table at Rows.Add below, after all
            ' fields are set.
            rsCSEntry = dstColor.NewRow
            rsCSEntry.colSchemeName = sKeyNames(lEntry)
            ' The scheme's key is opened once for all its values and closed after them. A value
            ' that is absent returns Nothing, which ColorFromString maps to 0.
            rkScheme = rkEntry.OpenSubKey(sKeyNames(lEntry))
            rsCSEntry.col2DBottomScreenColor = ColorFromString(rkScheme.GetValue("2DBottomScreenColor"))
            rsCSEntry.col2DHighlightColor = ColorFromString(rkScheme.GetValue("2DHighlightColor"))
            rsCSEntry.col2DPrimarySelectColor = ColorFromString(rkScheme.GetValue("2DPrimarySelectColor"))
            rsCSEntry.col2DScreenColor = ColorFromString(rkScheme.GetValue("2DScreenColor"))
            rsCSEntry.col2DSheetBorderColor = ColorFromString(rkScheme.GetValue("2DSheetBorderColor"))
            rsCSEntry.col2DSheetColor = ColorFromString(rkScheme.GetValue("2DSheetColor"))
            rsCSEntry.col2DTopScreenColor = ColorFromString(rkScheme.GetValue("2DTopScreenColor"))
            ' The two line values are read as integers, not color strings, so they skip
            ' ColorFromString. An absent value converts from Nothing to 0.
            rsCSEntry.col3DThickLine = CType(rkScheme.GetValue("3DThickLine"), Integer)
            rsCSEntry.col3DThinLine = CType(rkScheme.GetValue("3DThinLine"), Integer)
            rsCSEntry.colAddPreviewColor = ColorFromString(rkScheme.GetValue("AddPreviewColor"))
            rsCSEntry.colBackgroundComponentColor = ColorFromString(rkScheme.GetValue("BackgroundComponentColor"))
            rsCSEntry.colBBoxEdgeColor = ColorFromString(rkScheme.GetValue("BBoxEdgeColor"))
            rsCSEntry.colBBoxShadedColor = ColorFromString(rkScheme.GetValue("BBoxShadedColor"))
            rsCSEntry.colBottomScreenColor = ColorFromString(rkScheme.GetValue("BottomScreenColor"))
            rsCSEntry.colConstrainConstructionColor = ColorFromString(rkScheme.GetValue("ConstrainConstructionColor"))
            rsCSEntry.colConstrainConstructionColor = ColorFromString(rkScheme.GetValue("ConstrainConstructionColor"))
            rsCSEntry.colConstrainCurveColor = ColorFromString(rkScheme.GetValue("ConstrainCurveColor"))
            rsCSEntry.colConstrainCurveColor = ColorFromString(rkScheme.GetValue("ConstrainCurveColor"))
            rsCSEntry.colCutPreviewColor = ColorFromString(rkScheme.GetValue("CutPreviewColor"))
            rsCSEntry.colDimensionColor = ColorFromString(rkScheme.GetValue("DimensionColor"))
            rsCSEntry.colDOFFixedColor = ColorFromString(rkScheme.GetValue("DOFFixedColor"))
            rsCSEntry.colDOFFreeColor = ColorFromString(rkScheme.GetValue("DOFFreeColor"))
            rsCSEntry.colDrivenDimensionColor = ColorFromString(rkScheme.GetValue("DrivenDimensionColor"))
            rsCSEntry.colEnabledInactiveComponentColor = ColorFromString(rkScheme.GetValue("EnabledInactiveComponentColor"))
            ' The texture path is the only text value. It is copied as it stands and not
            ' converted.
            rsCSEntry.colEnvironmentTexturePath = CType(rkScheme.GetValue("EnvironmentTexturePath"), String)
            rsCSEntry.colFullConstrainConstructionColor = ColorFromString(rkScheme.GetValue("FullConstrainConstructionColor"))
            rsCSEntry.colFullConstrainCurveColor = ColorFromString(rkScheme.GetValue("FullConstrainCurveColor"))
            rsCSEntry.colGridColor = ColorFromString(rkScheme.GetValue("GridColor"))
            rsCSEntry.colHighlightColor = ColorFromString(rkScheme.GetValue("HighlightColor"))
            rsCSEntry.colIntersectPreviewColor = ColorFromString(rkScheme.GetValue("IntersectPreviewColor"))
            rsCSEntry.colMeasureColor = ColorFromString(rkScheme.GetValue("MeasureColor"))
            rsCSEntry.colOverConstrainConstructionColor = ColorFromString(rkScheme.GetValue("OverConstrainConstructionColor"))
            rsCSEntry.colOverConstrainCurveColor = ColorFromString(rkScheme.GetValue("OverConstrainCurveColor"))
            rsCSEntry.colPrimarySelectColor = ColorFromString(rkScheme.GetValue("PrimarySelectColor"))
            rsCSEntry.colReferenceCurveColor = ColorFromString(rkScheme.GetValue("ReferenceCurveColor"))
            rsCSEntry.colReticleColor = ColorFromString(rkScheme.GetValue("ReticleColor"))
            rsCSEntry.colScreenColor = ColorFromString(rkScheme.GetValue("ScreenColor"))
            rsCSEntry.colSecondarySelectColor = ColorFromString(rkScheme.GetValue("SecondarySelectColor"))
            rsCSEntry.colSickColor = ColorFromString(rkScheme.GetValue("SickColor"))
            rsCSEntry.colSketchPreviewColor = ColorFromString(rkScheme.GetValue("SketchPreviewColor"))
            rsCSEntry.colTopScreenColor = ColorFromString(rkScheme.GetValue("TopScreenColor"))
            rsCSEntry.colTriadOriginColor = ColorFromString(rkScheme.GetValue("TriadOriginColor"))
            rsCSEntry.colTriadUnselectableColor = ColorFromString(rkScheme.GetValue("TriadUnselectableColor"))
            rsCSEntry.colTriadXColor = ColorFromString(rkScheme.GetValue("TriadXColor"))
            rsCSEntry.colTriadYColor = ColorFromString(rkScheme.GetValue("TriadYColor"))
            rsCSEntry.colTriadZColor = ColorFromString(rkScheme.GetValue("TriadZColor"))
            rsCSEntry.colUnderConstrainConstructionColor = ColorFromString(rkScheme.GetValue("UnderConstrainConstructionColor"))
            rsCSEntry.colUnderConstrainCurveColor = ColorFromString(rkScheme.GetValue("UnderConstrainCurveColor"))
            rsCSEntry.colWorkFeatureColor = ColorFromString(rkScheme.GetValue("WorkFeatureColor"))
            rsCSEntry.colInclusiveSelectionColor = ColorFromString(rkScheme.GetValue("InclusiveSelectionColor"))
            rsCSEntry.colExclusiveSelectionColor = ColorFromString(rkScheme.GetValue("ExclusiveSelectionColor"))
            rsCSEntry.colWorkPlaneColor = ColorFromString(rkScheme.GetValue("WorkPlaneColor"))
            rsCSEntry.colWorkPlaneBackColor = ColorFromString(rkScheme.GetValue("WorkPlaneBackColor"))
            rkScheme.Close()
            rsCSEntry.EndEdit()
            dstColor.Rows.Add(rsCSEntry)
        Next
        rkEntry.Close()
        ' AcceptChanges marks every loaded row Unchanged, so the table's change tracking
        ' afterwards reflects only edits made in the form.
        dstColor.AcceptChanges()

    End Sub


    ''' <summary>
    ''' Writes every row of the table back under the version's Schemes key, whether or not it was
    ''' edited. Keys that have no row in the table are left untouched.
    ''' </summary>
    Private Sub WriteColorSchemes(ByVal Product As String)
        Dim rkCSEntry As Microsoft.Win32.RegistryKey
        Dim sKeyPath As String
        Dim rwColorSchemes As XMLSchemaColor.ColorSchemeRow
        sKeyPath = "Software\Autodesk\Inventor\" & Product & "\System\Preferences\ColorSchemes\Schemes\"
        For Each rwColorSchemes In dsSchemeColor.ColorScheme
            ' CreateSubKey opens the scheme's key for writing, or creates it for a scheme added
            ' with cmdAdd, so one call covers both new and existing schemes.
            rkCSEntry = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(sKeyPath & rwColorSchemes.colSchemeName)
            ' Each color goes back as the four-part fraction string that ColorFromString reads, so
            ' a save followed by a reload gives the same ARGB integers.
            rkCSEntry.SetValue("2DBottomScreenColor", StringFromColor(rwColorSchemes.col2DBottomScreenColor))
            rkCSEntry.SetValue("2DHighlightColor", StringFromColor(rwColorSchemes.col2DHighlightColor))
            rkCSEntry.SetValue("2DPrimarySelectColor", StringFromColor(rwColorSchemes.col2DPrimarySelectColor))
            rkCSEntry.SetValue("2DScreenColor", StringFromColor(rwColorSchemes.col2DScreenColor))
            rkCSEntry.SetValue("2DSheetBorderColor", StringFromColor(rwColorSchemes.col2DSheetBorderColor))
            rkCSEntry.SetValue("2DSheetColor", StringFromColor(rwColorSchemes.col2DSheetColor))
            rkCSEntry.SetValue("2DTopScreenColor", StringFromColor(rwColorSchemes.col2DTopScreenColor))
            ' The two line values are passed as Integer, so the registry stores them as DWORD
            ' values, not strings.
            rkCSEntry.SetValue("3DThickLine", rwColorSchemes.col3DThickLine)
            rkCSEntry.SetValue("3DThinLine", rwColorSchemes.col3DThinLine)
            rkCSEntry.SetValue("AddPreviewColor", StringFromColor(rwColorSchemes.colAddPreviewColor))
            rkCSEntry.SetValue("BackgroundComponentColor", StringFromColor(rwColorSchemes.colBackgroundComponentColor))
            rkCSEntry.SetValue("BBoxEdgeColor", StringFromColor(rwColorSchemes.colBBoxEdgeColor))
            rkCSEntry.SetValue("BBoxShadedColor", StringFromColor(rwColorSchemes.colBBoxShadedColor))
            rkCSEntry.SetValue("BottomScreenColor", StringFromColor(rwColorSchemes.colBottomScreenColor))
            rkCSEntry.SetValue("ConstrainConstructionColor", StringFromColor(rwColorSchemes.colConstrainConstructionColor))
            rkCSEntry.SetValue("ConstrainCurveColor", StringFromColor(rwColorSchemes.colConstrainCurveColor))
            rkCSEntry.SetValue("CutPreviewColor", StringFromColor(rwColorSchemes.colCutPreviewColor))
            rkCSEntry.SetValue("DimensionColor", StringFromColor(rwColorSchemes.colDimensionColor))
            rkCSEntry.SetValue("DOFFixedColor", StringFromColor(rwColorSchemes.colDOFFixedColor))
            rkCSEntry.SetValue("DOFFreeColor", StringFromColor(rwColorSchemes.colDOFFreeColor))
            rkCSEntry.SetValue("DrivenDimensionColor", StringFromColor(rwColorSchemes.colDrivenDimensionColor))
            rkCSEntry.SetValue("EnabledInactiveComponentColor", StringFromColor(rwColorSchemes.colEnabledInactiveComponentColor))
            rkCSEntry.SetValue("EnvironmentTexturePath", rwColorSchemes.colEnvironmentTexturePath)
            rkCSEntry.SetValue("FullConstrainConstructionColor", StringFromColor(rwColorSchemes.colFullConstrainConstructionColor))
            rkCSEntry.SetValue("FullConstrainCurveColor", StringFromColor(rwColorSchemes.colFullConstrainCurveColor))
            rkCSEntry.SetValue("GridColor", StringFromColor(rwColorSchemes.colGridColor))
            rkCSEntry.SetValue("HighlightColor", StringFromColor(rwColorSchemes.colHighlightColor))
            rkCSEntry.SetValue("IntersectPreviewColor", StringFromColor(rwColorSchemes.colIntersectPreviewColor))
            rkCSEntry.SetValue("MeasureColor", StringFromColor(rwColorSchemes.colMeasureColor))
            rkCSEntry.SetValue("OverConstrainConstructionColor", StringFromColor(rwColorSchemes.colOverConstrainConstructionColor))
            rkCSEntry.SetValue("OverConstrainCurveColor", StringFromColor(rwColorSchemes.colOverConstrainCurveColor))
            rkCSEntry.SetValue("PrimarySelectColor", StringFromColor(rwColorSchemes.colPrimarySelectColor))
            rkCSEntry.SetValue("ReferenceCurveColor", StringFromColor(rwColorSchemes.colReferenceCurveColor))
            rkCSEntry.SetValue("ReticleColor", StringFromColor(rwColorSchemes.colReticleColor))
            rkCSEntry.SetValue("ScreenColor", StringFromColor(rwColorSchemes.colScreenColor))
            rkCSEntry.SetValue("SecondarySelectColor", StringFromColor(rwColorSchemes.colSecondarySelectColor))
            rkCSEntry.SetValue("SickColor", StringFromColor(rwColorSchemes.colSickColor))
            rkCSEntry.SetValue("SketchPreviewColor", StringFromColor(rwColorSchemes.colSketchPreviewColor))
            rkCSEntry.SetValue("TopScreenColor", StringFromColor(rwColorSchemes.colTopScreenColor))
            rkCSEntry.SetValue("TriadOriginColor", StringFromColor(rwColorSchemes.colTriadOriginColor))
            rkCSEntry.SetValue("TriadUnselectableColor", StringFromColor(rwColorSchemes.colTriadUnselectableColor))
            rkCSEntry.SetValue("TriadXColor", StringFromColor(rwColorSchemes.colTriadXColor))
            rkCSEntry.SetValue("TriadYColor", StringFromColor(rwColorSchemes.colTriadYColor))
            rkCSEntry.SetValue("TriadZColor", StringFromColor(rwColorSchemes.colTriadZColor))
            rkCSEntry.SetValue("UnderConstrainConstructionColor", StringFromColor(rwColorSchemes.colUnderConstrainConstructionColor))
            rkCSEntry.SetValue("UnderConstrainCurveColor", StringFromColor(rwColorSchemes.colUnderConstrainCurveColor))
            rkCSEntry.SetValue("WorkFeatureColor", StringFromColor(rwColorSchemes.colWorkFeatureColor))
            rkCSEntry.SetValue("InclusiveSelectionColor", StringFromColor(rwColorSchemes.colInclusiveSelectionColor))
            rkCSEntry.SetValue("ExclusiveSelectionColor", StringFromColor(rwColorSchemes.colExclusiveSelectionColor))
            rkCSEntry.SetValue("WorkPlaneColor", StringFromColor(rwColorSchemes.colWorkPlaneColor))
            rkCSEntry.SetValue("WorkPlaneBackColor", StringFromColor(rwColorSchemes.colWorkPlaneBackColor))

            rkCSEntry.Close()
        Next
    End Sub
    ''' <summary>
    ''' Runs on every version selection and on File &gt; Refresh. It reloads the table and rebuilds
    ''' the scheme list from it. The list's entry i always describes table row i, which
    ''' lstSchemeList_SelectedIndexChanged relies on when it uses the list index as the binding
    ''' position.
    ''' </summary>
    Private Sub cbProductList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbProductList.SelectedIndexChanged
        Dim ilstLoop As Integer

        ReadColorSchemes(cbProductList.GetItemText(cbProductList.SelectedItem))
        lstSchemeList.Items.Clear()

        ' Schemes whose key name is one of the listed numbers get a descriptive label such as
        ' "System(3) - Forest". Any other key name is shown as it is. Only the label changes; the
        ' row keeps its key name.
        For ilstLoop = 0 To dsSchemeColor.ColorScheme.Rows.Count - 1
            Select Case dsSchemeColor.ColorScheme.Rows(ilstLoop).Item("colSchemeName")
                Case "3"
                    lstSchemeList.Items.Add("System(3) - Forest")
                Case "4"
                    lstSchemeList.Items.Add("System(4) - High Contrast")
                Case "7"
                    lstSchemeList.Items.Add("System(7) - Presentation")
                Case "9"
                    lstSchemeList.Items.Add("System(9) - Sky")
                Case "5"
                    lstSchemeList.Items.Add("System(5) - Millennium")
                Case "12"
                    lstSchemeList.Items.Add("System(12) - Wonderland")
                Case "10"
                    lstSchemeList.Items.Add("System(10) - Winter Day")
                Case "1"
                    lstSchemeList.Items.Add("System(1) - Deep Blue")
                Case Else
                    lstSchemeList.Items.Add(dsSchemeColor.ColorScheme.Rows(ilstLoop).Item("colSchemeName"))
            End Select
        Next ilstLoop
        ' Clear left the selection at -1, so setting 0 always raises
        ' lstSchemeList_SelectedIndexChanged and binds the first scheme. The version must have at
        ' least one scheme, or this throws.
        lstSchemeList.SelectedIndex = 0
        ' This starts each version in 3D mode. If the button was already checked, no
        ' CheckedChanged follows, but the list selection above has already run SetEditTargetType.
        rad3DDocument.Checked = True
    End Sub
    ''' <summary>
    ''' Converts a registry color string of four comma-separated fractions, in R,G,B,A order, into
    ''' an ARGB integer. For "1,0.5,0,1", R is 255, G is CInt(127.5), which rounds to even and gives
    ''' 128, B is 0 and A is 255. That is FromArgb(255,255,128,0), or &amp;HFFFF8000, which is
    ''' -32768.
    ''' </summary>
    Private Function ColorFromString(ByVal ColorString As String) As Integer
        Dim ixcolorR As Integer
        Dim ixcolorG As Integer
        Dim ixcolorB As Integer
        Dim ixcolorA As Integer
        Dim nwColor As System.Drawing.Color
        Dim lColorVal() As String
        If ColorString Is Nothing = False Then
            ' A non-Nothing string must have at least four parts, and each part times 255 must
            ' stay within 0 to 255 after Abs, or FromArgb throws. Val always reads a period as the
            ' decimal point, whatever the culture.
            lColorVal = ColorString.Split(",")
            ixcolorR = Math.Abs(CInt(Val(lColorVal(0)) * 255))
            ixcolorG = Math.Abs(CInt(Val(lColorVal(1)) * 255))
            ixcolorB = Math.Abs(CInt(Val(lColorVal(2)) * 255))
            ixcolorA = Math.Abs(CInt(Val(lColorVal(3)) * 255))
            nwColor = System.Drawing.Color.FromArgb(ixcolorA, ixcolorR, ixcolorG, ixcolorB)
            ColorFromString = nwColor.ToArgb
        Else
            ' A missing value becomes fully transparent black, whose ARGB integer is 0.
            nwColor = System.Drawing.Color.FromArgb(0, 0, 0, 0)
            ColorFromString = nwColor.ToArgb
        End If
    End Function

    ''' <summary>
    ''' Does the reverse of ColorFromString: each channel of the ARGB integer becomes a fraction of
    ''' 255. For -32768 it gives "1,0.50196...,0,1". Multiplying by 255 on reload rounds back to
    ''' 128, so the value round-trips.
    ''' </summary>
    Private Function StringFromColor(ByVal ColorInteger As Integer) As String
        Dim nwColor As System.Drawing.Color
        nwColor = System.Drawing.Color.FromArgb(ColorInteger)

        ' InvariantCulture keeps the decimal point a period even where the culture uses a comma. A
        ' comma would split one channel into two parts when the string is read back.
        StringFromColor = CType(nwColor.R / 255, Single).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CType(nwColor.G / 255, Single).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CType(nwColor.B / 255, Single).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & CType(nwColor.A / 255, Single).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function


    ''' <summary>
    ''' The list index moves the shared binding position, so the grid, the swatch and the background
    ''' preview switch to the matching table row. This holds only while list order equals table
    ''' order.
    ''' </summary>
    Private Sub lstSchemeList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSchemeList.SelectedIndexChanged
        Me.BindingContext(dsSchemeColor.ColorScheme).Position = lstSchemeList.SelectedIndex
        SetEditTargetType()
    End Sub



    ''' <summary>
    ''' Chooses which of the first two grid rows is visible, according to the 2D/3D radio button. It
    ''' then paints the background panel with the bound scheme's colScreenColor in 3D mode or
    ''' col2DSheetColor in 2D mode. With no current row, position -1, only the grid rows change.
    ''' </summary>
    Private Sub SetEditTargetType()
        If rad3DDocument.Checked = True Then
            gridColorScheme.Rows(0).Visible = False
            gridColorScheme.Rows(1).Visible = True
            If Me.BindingContext(dsSchemeColor.ColorScheme).Position <> -1 Then
                SetBackgroundColor(CType(Me.BindingContext(dsSchemeColor.ColorScheme).Current.row, XMLSchemaColor.ColorSchemeRow).colScreenColor)
            End If
        Else
            gridColorScheme.Rows(0).Visible = True
            gridColorScheme.Rows(1).Visible = False
            If Me.BindingContext(dsSchemeColor.ColorScheme).Position <> -1 Then
                SetBackgroundColor(CType(Me.BindingContext(dsSchemeColor.ColorScheme).Current.row, XMLSchemaColor.ColorSchemeRow).col2DSheetColor)
            End If

        End If
    End Sub

    ''' <summary>
    ''' The integer is a packed ARGB value, as stored in the table, so it keeps its alpha.
    ''' </summary>
    Private Sub SetBackgroundColor(ByVal Color As Integer)
        pnlBackground.BackColor = System.Drawing.Color.FromArgb(Color)
    End Sub

    ''' <summary>
    ''' Raised while a cell is still being edited, so the preview tracks the value before it is
    ''' committed to the row.
    ''' </summary>
    Private Sub gridColorScheme_CellValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraVerticalGrid.Events.CellValueChangedEventArgs) Handles gridColorScheme.CellValueChanging
        If e.Row.Properties.FieldName = "colScreenColor" Then
            ' Only the two background fields drive the panel, whichever 2D/3D mode is showing.
            SetBackgroundColor(e.Value)
        End If
        If e.Row.Properties.FieldName = "col2DSheetColor" Then
            SetBackgroundColor(e.Value)
        End If
        ' The color preview follows an edit of the focused color row, so that the slider and the
        ' dialog start from the edited color and not from the one shown before it.
        If e.Row Is gridColorScheme.FocusedRow AndAlso pbColor.Enabled Then
            pbColor.BackColor = System.Drawing.Color.FromArgb(e.Value)
        End If
    End Sub

    ''' <summary>
    ''' Raised for both radio buttons' state change through this one, so it refreshes the grid rows
    ''' and the background on every mode switch.
    ''' </summary>
    Private Sub rad3DDocument_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad3DDocument.CheckedChanged
        SetEditTargetType()
    End Sub

    ''' <summary>
    ''' Saves to the version currently chosen in the combo box. Any scheme that was removed has
    ''' already been deleted from the registry by cmdRemove_Click.
    ''' </summary>
    Private Sub cmdWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWrite.Click
        WriteColorSchemes(cbProductList.GetItemText(cbProductList.SelectedItem))
    End Sub

    ''' <summary>
    ''' Adds an empty scheme with the name from the add dialog. Only the name is set, and nothing
    ''' reaches the registry until Write.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Dim frmAddColorScheme As New FAddColorScheme()
        Dim dtColor As XMLSchemaColor.ColorSchemeDataTable
        Dim rwColSchemes As XMLSchemaColor.ColorSchemeRow
        If frmAddColorScheme.ShowDialog() = Windows.Forms.DialogResult.OK Then
            dtColor = dsSchemeColor.ColorScheme
            rwColSchemes = dtColor.NewRow
            rwColSchemes.colSchemeName = frmAddColorScheme.txtNewColorStyleName.Text
            rwColSchemes.EndEdit()
            ' The row is appended to the table and its name to the list at the same time, so the
            ' index alignment between them holds.
            dtColor.Rows.Add(rwColSchemes)
            lstSchemeList.Items.Add(frmAddColorScheme.txtNewColorStyleName.Text)
            ' Selecting the last entry moves the binding position to the new row, so the grid
            ' shows it at once.
            lstSchemeList.SelectedIndex = lstSchemeList.Items.Count - 1
        End If

    End Sub

    ''' <summary>
    ''' When the focused grid row holds an integer, the swatch and the alpha slider are loaded from
    ''' that field of the current scheme. For other row types, ActivateColorEditor has already
    ''' disabled and cleared them.
    ''' </summary>
    Private Sub gridColorScheme_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraVerticalGrid.Events.FocusedRowChangedEventArgs) Handles gridColorScheme.FocusedRowChanged
        If ActivateColorEditor() Then
            If Me.BindingContext(dsSchemeColor.ColorScheme).Position <> -1 Then
                pbColor.BackColor = System.Drawing.Color.FromArgb(Me.BindingContext(dsSchemeColor.ColorScheme).Current.row(e.Row.Properties.FieldName))
                ' A is the alpha byte, 0 to 255. For &H40FF8000 the slider is set to 64.
                trkAlpha.Value = System.Drawing.Color.FromArgb(Me.BindingContext(dsSchemeColor.ColorScheme).Current.row(e.Row.Properties.FieldName)).A
            End If

        End If

    End Sub

    ''' <summary>
    ''' Dragging, the keyboard and the mouse wheel all raise Scroll, so the bound row is
    ''' written here as well as in trkAlpha_MouseUp.
    ''' </summary>
    Private Sub trkAlpha_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trkAlpha.Scroll
        Dim ncolor As System.Drawing.Color

        If Me.BindingContext(dsSchemeColor.ColorScheme).Position <> -1 Then
            ' The slider gives the alpha and the swatch keeps R, G and B. With a swatch of
            ' (255,128,0) and the slider at 64, this is &H40FF8000, which is 1090486272.
            ncolor = System.Drawing.Color.FromArgb(trkAlpha.Value, pbColor.BackColor.R, pbColor.BackColor.G, pbColor.BackColor.B)
            pbColor.BackColor = ncolor
            ' The value goes straight into the current DataRow under the focused row's field name,
            ' so the grid shows it and Write saves it.
            Me.BindingContext(dsSchemeColor.ColorScheme).Current.row(gridColorScheme.FocusedRow.Properties.FieldName) = ncolor.ToArgb
        End If
    End Sub

    ''' <summary>
    ''' Opens the color dialog for the focused field and stores the chosen color in the current row,
    ''' updating the background preview as cell editing does.
    ''' </summary>
    Private Sub pbColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbColor.Click
        ColorDialog.AllowFullOpen = True
        ColorDialog.FullOpen = True

        If Me.BindingContext(dsSchemeColor.ColorScheme).Position <> -1 Then
            ' FullOpen shows the custom color section right away. The standard dialog returns an
            ' opaque color, so its alpha is 255.
            If ColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                pbColor.BackColor = ColorDialog.Color
                ' The swatch color is stored as its ARGB integer under the focused row's field
                ' name. The slider is not moved to match.
                Me.BindingContext(dsSchemeColor.ColorScheme).Current.row(gridColorScheme.FocusedRow.Properties.FieldName) = pbColor.BackColor.ToArgb
                If gridColorScheme.FocusedRow.Properties.FieldName = "colScreenColor" Then
                    SetBackgroundColor(pbColor.BackColor.ToArgb)
                End If

                If gridColorScheme.FocusedRow.Properties.FieldName = "col2DSheetColor" Then
                    SetBackgroundColor(pbColor.BackColor.ToArgb)
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Enables the swatch and slider only when a grid row is focused and its type is Int32, since
    ''' every color field is stored as an ARGB integer. In every other case, both are disabled and
    ''' reset to transparent black with alpha 0. The return value tells
    ''' gridColorScheme_FocusedRowChanged whether to load them.
    ''' </summary>
    Private Function ActivateColorEditor() As Boolean
        If gridColorScheme.FocusedRow Is Nothing Then
            pbColor.Enabled = False
            trkAlpha.Enabled = False
            pbColor.BackColor = System.Drawing.Color.FromArgb(0, 0, 0, 0)
            trkAlpha.Value = 0
            Return (False)
        End If


        ' The test compares the type's name, so any Int32 field counts as a color.
        If gridColorScheme.FocusedRow.Properties.RowType.Name = "Int32" Then
            pbColor.Enabled = True
            trkAlpha.Enabled = True
            Return (True)
        Else
            pbColor.Enabled = False
            trkAlpha.Enabled = False
            pbColor.BackColor = System.Drawing.Color.FromArgb(0, 0, 0, 0)
            trkAlpha.Value = 0
            Return (False)

        End If
    End Function
    ''' <summary>
    ''' Commits the swatch color, whose alpha trkAlpha_Scroll has already set, to the focused field
    ''' when the mouse is released.
    ''' </summary>
    Private Sub trkAlpha_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trkAlpha.MouseUp
        If Me.BindingContext(dsSchemeColor.ColorScheme).Position <> -1 Then
            Me.BindingContext(dsSchemeColor.ColorScheme).Current.row(gridColorScheme.FocusedRow.Properties.FieldName) = pbColor.BackColor.ToArgb
        End If
    End Sub

    ''' <summary>
    ''' Removes the current scheme from the table and the list, then deletes its registry key
    ''' immediately, without waiting for Write.
    ''' </summary>
    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        Dim sKeyPath As String
        Dim rkCSEntry As Microsoft.Win32.RegistryKey
        Dim dt As XMLSchemaColor.ColorSchemeDataTable

        Dim sSubKeyName As String
        sKeyPath = "Software\Autodesk\Inventor\" & cbProductList.GetItemText(cbProductList.SelectedItem) & "\System\Preferences\ColorSchemes\Schemes"
        ' The key name is read from the row before it is removed, because the row is no longer
        ' reachable afterwards.
        sSubKeyName = Me.BindingContext(dsSchemeColor.ColorScheme).Current.row("colSchemeName")

        If MsgBox("Delete Color Scheme?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            dt = dsSchemeColor.ColorScheme
            ' AcceptChanges right after the removal drops the row from the table. The list item is
            ' then removed as well, which keeps the two in step.
            dt.Rows.Remove(Me.BindingContext(dsSchemeColor.ColorScheme).Current.row)
            dt.AcceptChanges()
            lstSchemeList.Items.Remove(lstSchemeList.SelectedItem)
            Try

                ' The key is opened with write access, which DeleteSubKeyTree needs. Errors are
                ' ignored, for example when a scheme added in this session was never written and
                ' has no key.
                rkCSEntry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(sKeyPath, True)
                rkCSEntry.DeleteSubKeyTree(sSubKeyName)
            Catch
            Finally
                ' Closes the key only if OpenSubKey returned one.
                If Not rkCSEntry Is Nothing Then rkCSEntry.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shows the same about box as at startup, also with its timer off.
    ''' </summary>
    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim frmAbout As New FAbout()
        frmAbout.TimerEnabled = False
        frmAbout.ShowDialog()
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Exports the selected version's Schemes key to a .reg file chosen by the user.
    ''' </summary>
    Private Sub mnuExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExport.Click
        Dim sCommand As String
        Dim TargetKeyName As String
        TargetKeyName = "HKEY_CURRENT_USER\Software\Autodesk\Inventor\" & cbProductList.GetItemText(cbProductList.SelectedItem) & "\System\Preferences\ColorSchemes\Schemes"
        SaveFileDialog.Filter = "Registry Files |*.reg"
        If SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' regedit's /e switch takes the output file and then the full key path. Both are
            ' quoted so that paths with spaces stay whole.
            sCommand = "/e " & Chr(34) & SaveFileDialog.FileName & Chr(34) & " " & Chr(34) & TargetKeyName & Chr(34)
            ' Process.Start returns without waiting, so regedit may still be writing the file
            ' after this handler ends.
            System.Diagnostics.Process.Start("regedit", sCommand)
        End If

    End Sub

    Private Sub mnuImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImport.Click
        OpenFileDialog.Filter = "Registry Files |*.reg"
        If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' This hands the .reg file to regedit, as its shell association does. The grid is not
            ' reloaded, so File > Refresh is needed to see imported values.
            System.Diagnostics.Process.Start("regedit", Chr(34) & OpenFileDialog.FileName & Chr(34))
        End If
    End Sub

    Private Sub mnuRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
        ' This rereads the registry for the selected version, discards unsaved edits and lists its
        ' schemes again, so that the list and the table stay in step.
        cbProductList_SelectedIndexChanged(cbProductList, e)
    End Sub
#End Region

End Class
