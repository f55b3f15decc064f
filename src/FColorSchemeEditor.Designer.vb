<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FColorSchemeEditor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dsSchemeColor As InventorColorSchemeEditor.XMLSchemaColor
    Friend WithEvents cat2DDocument As DevExpress.XtraVerticalGrid.Rows.CategoryRow
    Friend WithEvents rowcol2DSheetColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcol2DSheetBorderColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcol2DPrimarySelectColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcol2DHighlightColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcol2DScreenColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcol2DTopScreenColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcol2DBottomScreenColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents cat3DDocument As DevExpress.XtraVerticalGrid.Rows.CategoryRow
    Friend WithEvents rowcolSchemeName As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcol3DThinLine As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcol3DThickLine As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolSickColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolReticleColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolSketchPreviewColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolWorkFeatureColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolUnderConstrainCurveColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolFullConstrainCurveColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolOverConstrainCurveColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolUnderConstrainConstructionColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolFullConstrainConstructionColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolOverConstrainConstructionColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolDimensionColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolDrivenDimensionColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolConstrainCurveColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolConstrainConstructionColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolEnabledInactiveComponentColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolBackgroundComponentColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolBBoxShadedColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolBBoxEdgeColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolMeasureColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolReferenceCurveColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents catTriad As DevExpress.XtraVerticalGrid.Rows.CategoryRow
    Friend WithEvents rowcolTriadOriginColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolTriadXColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolTriadYColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolTriadZColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolTriadUnselectableColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents catSelection As DevExpress.XtraVerticalGrid.Rows.CategoryRow
    Friend WithEvents rowcolHighlightColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolPrimarySelectColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolSecondarySelectColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents catBackground As DevExpress.XtraVerticalGrid.Rows.CategoryRow
    Friend WithEvents rowcolScreenColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolTopScreenColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolBottomScreenColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolEnvironmentTexturePath As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolGridColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents catFeature As DevExpress.XtraVerticalGrid.Rows.CategoryRow
    Friend WithEvents rowcolAddPreviewColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolIntersectPreviewColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolCutPreviewColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolDOFFreeColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents rowcolDOFFixedColor As DevExpress.XtraVerticalGrid.Rows.EditorRow
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lstSchemeList As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents cbProductList As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RepositoryItemColorEdit As DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
    Friend WithEvents RepositoryItemSpinEdit As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents catAssembly As DevExpress.XtraVerticalGrid.Rows.CategoryRow
    Friend WithEvents catSketch As DevExpress.XtraVerticalGrid.Rows.CategoryRow
    Friend WithEvents catDimension As DevExpress.XtraVerticalGrid.Rows.CategoryRow
    Friend WithEvents catOther As DevExpress.XtraVerticalGrid.Rows.CategoryRow
    Friend WithEvents pnlBackground As System.Windows.Forms.Panel
    Friend WithEvents gridColorScheme As DevExpress.XtraVerticalGrid.VGridControl
    Friend WithEvents grpDocument As System.Windows.Forms.GroupBox
    Friend WithEvents rad3DDocument As System.Windows.Forms.RadioButton
    Friend WithEvents rad2DDocument As System.Windows.Forms.RadioButton
    Friend WithEvents RepositoryItemTextEdit As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmdRemove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pbColor As System.Windows.Forms.PictureBox
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents trkAlpha As System.Windows.Forms.TrackBar
    Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents mnuExport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImport As System.Windows.Forms.MenuItem
    Friend WithEvents cmdWrite As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mnuBackup As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRefresh As System.Windows.Forms.MenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FColorSchemeEditor))
        Me.dsSchemeColor = New InventorColorSchemeEditor.XMLSchemaColor
        Me.pnlBackground = New System.Windows.Forms.Panel
        Me.cmdWrite = New DevExpress.XtraEditors.SimpleButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.trkAlpha = New System.Windows.Forms.TrackBar
        Me.pbColor = New System.Windows.Forms.PictureBox
        Me.gridColorScheme = New DevExpress.XtraVerticalGrid.VGridControl
        Me.RepositoryItemColorEdit = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit
        Me.RepositoryItemSpinEdit = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
        Me.RepositoryItemTextEdit = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.cat2DDocument = New DevExpress.XtraVerticalGrid.Rows.CategoryRow
        Me.rowcol2DSheetColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcol2DSheetBorderColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcol2DPrimarySelectColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcol2DHighlightColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcol2DScreenColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcol2DTopScreenColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcol2DBottomScreenColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.cat3DDocument = New DevExpress.XtraVerticalGrid.Rows.CategoryRow
        Me.rowcolSchemeName = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.catTriad = New DevExpress.XtraVerticalGrid.Rows.CategoryRow
        Me.rowcolTriadOriginColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolTriadXColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolTriadYColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolTriadZColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolTriadUnselectableColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.catSelection = New DevExpress.XtraVerticalGrid.Rows.CategoryRow
        Me.rowcolHighlightColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolPrimarySelectColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolSecondarySelectColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.catBackground = New DevExpress.XtraVerticalGrid.Rows.CategoryRow
        Me.rowcolScreenColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolTopScreenColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolBottomScreenColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolEnvironmentTexturePath = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.catFeature = New DevExpress.XtraVerticalGrid.Rows.CategoryRow
        Me.rowcolAddPreviewColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolIntersectPreviewColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolCutPreviewColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolWorkFeatureColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.catAssembly = New DevExpress.XtraVerticalGrid.Rows.CategoryRow
        Me.rowcolDOFFreeColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolDOFFixedColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolEnabledInactiveComponentColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolBackgroundComponentColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.catSketch = New DevExpress.XtraVerticalGrid.Rows.CategoryRow
        Me.rowcolGridColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolConstrainConstructionColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolConstrainCurveColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolSketchPreviewColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolUnderConstrainCurveColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolOverConstrainCurveColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolUnderConstrainConstructionColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolFullConstrainConstructionColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolOverConstrainConstructionColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolFullConstrainCurveColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolReferenceCurveColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcol3DThinLine = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcol3DThickLine = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.catDimension = New DevExpress.XtraVerticalGrid.Rows.CategoryRow
        Me.rowcolDimensionColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolDrivenDimensionColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.catOther = New DevExpress.XtraVerticalGrid.Rows.CategoryRow
        Me.rowcolMeasureColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolReticleColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolSickColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolBBoxEdgeColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.rowcolBBoxShadedColor = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.grpDocument = New System.Windows.Forms.GroupBox
        Me.rad2DDocument = New System.Windows.Forms.RadioButton
        Me.rad3DDocument = New System.Windows.Forms.RadioButton
        Me.cbProductList = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstSchemeList = New DevExpress.XtraEditors.ListBoxControl
        Me.cmdRemove = New DevExpress.XtraEditors.SimpleButton
        Me.cmdAdd = New DevExpress.XtraEditors.SimpleButton
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.ColorDialog = New System.Windows.Forms.ColorDialog
        Me.MainMenu = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuRefresh = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuBackup = New System.Windows.Forms.MenuItem
        Me.mnuExport = New System.Windows.Forms.MenuItem
        Me.mnuImport = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        CType(Me.dsSchemeColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBackground.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.trkAlpha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridColorScheme, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.grpDocument.SuspendLayout()
        CType(Me.lstSchemeList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dsSchemeColor
        '
        Me.dsSchemeColor.DataSetName = "SchemeColor"
        Me.dsSchemeColor.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'pnlBackground
        '
        Me.pnlBackground.BackColor = System.Drawing.SystemColors.ControlLight
        Me.pnlBackground.Controls.Add(Me.cmdWrite)
        Me.pnlBackground.Controls.Add(Me.Panel1)
        Me.pnlBackground.Controls.Add(Me.pbColor)
        Me.pnlBackground.Controls.Add(Me.gridColorScheme)
        Me.pnlBackground.Controls.Add(Me.Label4)
        Me.pnlBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBackground.Location = New System.Drawing.Point(248, 0)
        Me.pnlBackground.Name = "pnlBackground"
        Me.pnlBackground.Size = New System.Drawing.Size(688, 566)
        Me.pnlBackground.TabIndex = 11
        '
        'cmdWrite
        '
        Me.cmdWrite.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdWrite.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWrite.Appearance.Options.UseFont = True
        Me.cmdWrite.Location = New System.Drawing.Point(527, 522)
        Me.cmdWrite.Name = "cmdWrite"
        Me.cmdWrite.Size = New System.Drawing.Size(104, 32)
        Me.cmdWrite.TabIndex = 17
        Me.cmdWrite.Text = "Save"
        Me.cmdWrite.ToolTip = "Write all edits to registry"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.trkAlpha)
        Me.Panel1.Location = New System.Drawing.Point(480, 192)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 80)
        Me.Panel1.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(184, 24)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Translucency"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'trkAlpha
        '
        Me.trkAlpha.BackColor = System.Drawing.SystemColors.ControlLight
        Me.trkAlpha.LargeChange = 20
        Me.trkAlpha.Location = New System.Drawing.Point(8, 8)
        Me.trkAlpha.Maximum = 255
        Me.trkAlpha.Name = "trkAlpha"
        Me.trkAlpha.Size = New System.Drawing.Size(184, 42)
        Me.trkAlpha.TabIndex = 16
        Me.trkAlpha.TickFrequency = 8
        '
        'pbColor
        '
        Me.pbColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbColor.Location = New System.Drawing.Point(480, 8)
        Me.pbColor.Name = "pbColor"
        Me.pbColor.Size = New System.Drawing.Size(200, 184)
        Me.pbColor.TabIndex = 13
        Me.pbColor.TabStop = False
        '
        'gridColorScheme
        '
        Me.gridColorScheme.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gridColorScheme.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.gridColorScheme.DataSource = Me.dsSchemeColor.ColorScheme
        Me.gridColorScheme.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridColorScheme.LayoutStyle = DevExpress.XtraVerticalGrid.LayoutViewStyle.SingleRecordView
        Me.gridColorScheme.Location = New System.Drawing.Point(8, 8)
        Me.gridColorScheme.Name = "gridColorScheme"
        Me.gridColorScheme.OptionsBehavior.ResizeHeaderPanel = False
        Me.gridColorScheme.OptionsBehavior.ResizeRowHeaders = False
        Me.gridColorScheme.OptionsBehavior.ResizeRowValues = False
        Me.gridColorScheme.RecordWidth = 148
        Me.gridColorScheme.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemColorEdit, Me.RepositoryItemSpinEdit, Me.RepositoryItemTextEdit})
        Me.gridColorScheme.RowHeaderWidth = 215
        Me.gridColorScheme.Rows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.cat2DDocument, Me.cat3DDocument})
        Me.gridColorScheme.ScrollVisibility = DevExpress.XtraVerticalGrid.ScrollVisibility.Vertical
        Me.gridColorScheme.Size = New System.Drawing.Size(464, 558)
        Me.gridColorScheme.TabIndex = 11
        '
        'RepositoryItemColorEdit
        '
        Me.RepositoryItemColorEdit.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RepositoryItemColorEdit.Appearance.Options.UseBackColor = True
        Me.RepositoryItemColorEdit.AutoHeight = False
        Me.RepositoryItemColorEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, False, False, DevExpress.Utils.HorzAlignment.Center, Nothing)})
        Me.RepositoryItemColorEdit.ColorAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RepositoryItemColorEdit.ColorText = DevExpress.XtraEditors.Controls.ColorText.Native
        Me.RepositoryItemColorEdit.Name = "RepositoryItemColorEdit"
        Me.RepositoryItemColorEdit.ShowColorDialog = False
        Me.RepositoryItemColorEdit.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.SingleClick
        Me.RepositoryItemColorEdit.ShowPopupShadow = False
        Me.RepositoryItemColorEdit.StoreColorAsInteger = True
        '
        'RepositoryItemSpinEdit
        '
        Me.RepositoryItemSpinEdit.AutoHeight = False
        Me.RepositoryItemSpinEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemSpinEdit.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.RepositoryItemSpinEdit.Name = "RepositoryItemSpinEdit"
        '
        'RepositoryItemTextEdit
        '
        Me.RepositoryItemTextEdit.AutoHeight = False
        Me.RepositoryItemTextEdit.Name = "RepositoryItemTextEdit"
        '
        'cat2DDocument
        '
        Me.cat2DDocument.ChildRows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.rowcol2DSheetColor, Me.rowcol2DSheetBorderColor, Me.rowcol2DPrimarySelectColor, Me.rowcol2DHighlightColor, Me.rowcol2DScreenColor, Me.rowcol2DTopScreenColor, Me.rowcol2DBottomScreenColor})
        Me.cat2DDocument.Height = 23
        Me.cat2DDocument.Name = "cat2DDocument"
        Me.cat2DDocument.Properties.Caption = "2D Document"
        '
        'rowcol2DSheetColor
        '
        Me.rowcol2DSheetColor.Name = "rowcol2DSheetColor"
        Me.rowcol2DSheetColor.Properties.Caption = "Sheet"
        Me.rowcol2DSheetColor.Properties.FieldName = "col2DSheetColor"
        Me.rowcol2DSheetColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcol2DSheetBorderColor
        '
        Me.rowcol2DSheetBorderColor.Name = "rowcol2DSheetBorderColor"
        Me.rowcol2DSheetBorderColor.Properties.Caption = "Sheet Border"
        Me.rowcol2DSheetBorderColor.Properties.FieldName = "col2DSheetBorderColor"
        Me.rowcol2DSheetBorderColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcol2DPrimarySelectColor
        '
        Me.rowcol2DPrimarySelectColor.Name = "rowcol2DPrimarySelectColor"
        Me.rowcol2DPrimarySelectColor.Properties.Caption = "Primary Select"
        Me.rowcol2DPrimarySelectColor.Properties.FieldName = "col2DPrimarySelectColor"
        Me.rowcol2DPrimarySelectColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcol2DHighlightColor
        '
        Me.rowcol2DHighlightColor.Name = "rowcol2DHighlightColor"
        Me.rowcol2DHighlightColor.Properties.Caption = "Highlight"
        Me.rowcol2DHighlightColor.Properties.FieldName = "col2DHighlightColor"
        Me.rowcol2DHighlightColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcol2DScreenColor
        '
        Me.rowcol2DScreenColor.Name = "rowcol2DScreenColor"
        Me.rowcol2DScreenColor.Properties.Caption = "Screen"
        Me.rowcol2DScreenColor.Properties.FieldName = "col2DScreenColor"
        Me.rowcol2DScreenColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcol2DTopScreenColor
        '
        Me.rowcol2DTopScreenColor.Name = "rowcol2DTopScreenColor"
        Me.rowcol2DTopScreenColor.Properties.Caption = "Top Screen"
        Me.rowcol2DTopScreenColor.Properties.FieldName = "col2DTopScreenColor"
        Me.rowcol2DTopScreenColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcol2DBottomScreenColor
        '
        Me.rowcol2DBottomScreenColor.Name = "rowcol2DBottomScreenColor"
        Me.rowcol2DBottomScreenColor.Properties.Caption = "Bottom Screen"
        Me.rowcol2DBottomScreenColor.Properties.FieldName = "col2DBottomScreenColor"
        Me.rowcol2DBottomScreenColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'cat3DDocument
        '
        Me.cat3DDocument.ChildRows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.rowcolSchemeName, Me.catTriad, Me.catSelection, Me.catBackground, Me.catFeature, Me.catAssembly, Me.catSketch, Me.catDimension, Me.catOther})
        Me.cat3DDocument.Name = "cat3DDocument"
        Me.cat3DDocument.Properties.Caption = "3D Document"
        '
        'rowcolSchemeName
        '
        Me.rowcolSchemeName.Name = "rowcolSchemeName"
        Me.rowcolSchemeName.Properties.Caption = "SchemeName"
        Me.rowcolSchemeName.Properties.FieldName = "colSchemeName"
        Me.rowcolSchemeName.Visible = False
        '
        'catTriad
        '
        Me.catTriad.ChildRows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.rowcolTriadOriginColor, Me.rowcolTriadXColor, Me.rowcolTriadYColor, Me.rowcolTriadZColor, Me.rowcolTriadUnselectableColor})
        Me.catTriad.Name = "catTriad"
        Me.catTriad.Properties.Caption = "Triad"
        '
        'rowcolTriadOriginColor
        '
        Me.rowcolTriadOriginColor.Name = "rowcolTriadOriginColor"
        Me.rowcolTriadOriginColor.Properties.Caption = "Triad Origin"
        Me.rowcolTriadOriginColor.Properties.FieldName = "colTriadOriginColor"
        Me.rowcolTriadOriginColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolTriadXColor
        '
        Me.rowcolTriadXColor.Height = 21
        Me.rowcolTriadXColor.Name = "rowcolTriadXColor"
        Me.rowcolTriadXColor.Properties.Caption = "Triad X"
        Me.rowcolTriadXColor.Properties.FieldName = "colTriadXColor"
        Me.rowcolTriadXColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolTriadYColor
        '
        Me.rowcolTriadYColor.Name = "rowcolTriadYColor"
        Me.rowcolTriadYColor.Properties.Caption = "Triad Y"
        Me.rowcolTriadYColor.Properties.FieldName = "colTriadYColor"
        Me.rowcolTriadYColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolTriadZColor
        '
        Me.rowcolTriadZColor.Name = "rowcolTriadZColor"
        Me.rowcolTriadZColor.Properties.Caption = "Triad Z"
        Me.rowcolTriadZColor.Properties.FieldName = "colTriadZColor"
        Me.rowcolTriadZColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolTriadUnselectableColor
        '
        Me.rowcolTriadUnselectableColor.Name = "rowcolTriadUnselectableColor"
        Me.rowcolTriadUnselectableColor.Properties.Caption = "Triad Unselectable"
        Me.rowcolTriadUnselectableColor.Properties.FieldName = "colTriadUnselectableColor"
        Me.rowcolTriadUnselectableColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'catSelection
        '
        Me.catSelection.ChildRows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.rowcolHighlightColor, Me.rowcolPrimarySelectColor, Me.rowcolSecondarySelectColor})
        Me.catSelection.Height = 21
        Me.catSelection.Name = "catSelection"
        Me.catSelection.Properties.Caption = "Selection"
        '
        'rowcolHighlightColor
        '
        Me.rowcolHighlightColor.Name = "rowcolHighlightColor"
        Me.rowcolHighlightColor.Properties.Caption = "Highlight"
        Me.rowcolHighlightColor.Properties.FieldName = "colHighlightColor"
        Me.rowcolHighlightColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolPrimarySelectColor
        '
        Me.rowcolPrimarySelectColor.Name = "rowcolPrimarySelectColor"
        Me.rowcolPrimarySelectColor.Properties.Caption = "Primary Select"
        Me.rowcolPrimarySelectColor.Properties.FieldName = "colPrimarySelectColor"
        Me.rowcolPrimarySelectColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolSecondarySelectColor
        '
        Me.rowcolSecondarySelectColor.Name = "rowcolSecondarySelectColor"
        Me.rowcolSecondarySelectColor.Properties.Caption = "Secondary Select"
        Me.rowcolSecondarySelectColor.Properties.FieldName = "colSecondarySelectColor"
        Me.rowcolSecondarySelectColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'catBackground
        '
        Me.catBackground.ChildRows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.rowcolScreenColor, Me.rowcolTopScreenColor, Me.rowcolBottomScreenColor, Me.rowcolEnvironmentTexturePath})
        Me.catBackground.Name = "catBackground"
        Me.catBackground.Properties.Caption = "Background"
        '
        'rowcolScreenColor
        '
        Me.rowcolScreenColor.Name = "rowcolScreenColor"
        Me.rowcolScreenColor.Properties.Caption = "Screen"
        Me.rowcolScreenColor.Properties.FieldName = "colScreenColor"
        Me.rowcolScreenColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolTopScreenColor
        '
        Me.rowcolTopScreenColor.Name = "rowcolTopScreenColor"
        Me.rowcolTopScreenColor.Properties.Caption = "Top Screen"
        Me.rowcolTopScreenColor.Properties.FieldName = "colTopScreenColor"
        Me.rowcolTopScreenColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolBottomScreenColor
        '
        Me.rowcolBottomScreenColor.Name = "rowcolBottomScreenColor"
        Me.rowcolBottomScreenColor.Properties.Caption = "Bottom Screen"
        Me.rowcolBottomScreenColor.Properties.FieldName = "colBottomScreenColor"
        Me.rowcolBottomScreenColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolEnvironmentTexturePath
        '
        Me.rowcolEnvironmentTexturePath.Name = "rowcolEnvironmentTexturePath"
        Me.rowcolEnvironmentTexturePath.Properties.Caption = "Environment Texture"
        Me.rowcolEnvironmentTexturePath.Properties.FieldName = "colEnvironmentTexturePath"
        Me.rowcolEnvironmentTexturePath.Properties.RowEdit = Me.RepositoryItemTextEdit
        '
        'catFeature
        '
        Me.catFeature.ChildRows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.rowcolAddPreviewColor, Me.rowcolIntersectPreviewColor, Me.rowcolCutPreviewColor, Me.rowcolWorkFeatureColor})
        Me.catFeature.Height = 21
        Me.catFeature.Name = "catFeature"
        Me.catFeature.Properties.Caption = "Feature Creation"
        '
        'rowcolAddPreviewColor
        '
        Me.rowcolAddPreviewColor.Name = "rowcolAddPreviewColor"
        Me.rowcolAddPreviewColor.Properties.Caption = "Add Preview"
        Me.rowcolAddPreviewColor.Properties.FieldName = "colAddPreviewColor"
        Me.rowcolAddPreviewColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolIntersectPreviewColor
        '
        Me.rowcolIntersectPreviewColor.Name = "rowcolIntersectPreviewColor"
        Me.rowcolIntersectPreviewColor.Properties.Caption = "Intersect Preview"
        Me.rowcolIntersectPreviewColor.Properties.FieldName = "colIntersectPreviewColor"
        Me.rowcolIntersectPreviewColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolCutPreviewColor
        '
        Me.rowcolCutPreviewColor.Name = "rowcolCutPreviewColor"
        Me.rowcolCutPreviewColor.Properties.Caption = "Cut Preview"
        Me.rowcolCutPreviewColor.Properties.FieldName = "colCutPreviewColor"
        Me.rowcolCutPreviewColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolWorkFeatureColor
        '
        Me.rowcolWorkFeatureColor.Name = "rowcolWorkFeatureColor"
        Me.rowcolWorkFeatureColor.Properties.Caption = "Work Feature"
        Me.rowcolWorkFeatureColor.Properties.FieldName = "colWorkFeatureColor"
        Me.rowcolWorkFeatureColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'catAssembly
        '
        Me.catAssembly.ChildRows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.rowcolDOFFreeColor, Me.rowcolDOFFixedColor, Me.rowcolEnabledInactiveComponentColor, Me.rowcolBackgroundComponentColor})
        Me.catAssembly.Name = "catAssembly"
        Me.catAssembly.Properties.Caption = "Assembly"
        '
        'rowcolDOFFreeColor
        '
        Me.rowcolDOFFreeColor.Name = "rowcolDOFFreeColor"
        Me.rowcolDOFFreeColor.Properties.Caption = "DOF Free"
        Me.rowcolDOFFreeColor.Properties.FieldName = "colDOFFreeColor"
        Me.rowcolDOFFreeColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolDOFFixedColor
        '
        Me.rowcolDOFFixedColor.Name = "rowcolDOFFixedColor"
        Me.rowcolDOFFixedColor.Properties.Caption = "DOF Fixed"
        Me.rowcolDOFFixedColor.Properties.FieldName = "colDOFFixedColor"
        Me.rowcolDOFFixedColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolEnabledInactiveComponentColor
        '
        Me.rowcolEnabledInactiveComponentColor.Name = "rowcolEnabledInactiveComponentColor"
        Me.rowcolEnabledInactiveComponentColor.Properties.Caption = "Disabled Component"
        Me.rowcolEnabledInactiveComponentColor.Properties.FieldName = "colEnabledInactiveComponentColor"
        Me.rowcolEnabledInactiveComponentColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolBackgroundComponentColor
        '
        Me.rowcolBackgroundComponentColor.Name = "rowcolBackgroundComponentColor"
        Me.rowcolBackgroundComponentColor.Properties.Caption = "Background Component"
        Me.rowcolBackgroundComponentColor.Properties.FieldName = "colBackgroundComponentColor"
        Me.rowcolBackgroundComponentColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'catSketch
        '
        Me.catSketch.ChildRows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.rowcolGridColor, Me.rowcolConstrainConstructionColor, Me.rowcolConstrainCurveColor, Me.rowcolSketchPreviewColor, Me.rowcolUnderConstrainCurveColor, Me.rowcolOverConstrainCurveColor, Me.rowcolUnderConstrainConstructionColor, Me.rowcolFullConstrainConstructionColor, Me.rowcolOverConstrainConstructionColor, Me.rowcolFullConstrainCurveColor, Me.rowcolReferenceCurveColor, Me.rowcol3DThinLine, Me.rowcol3DThickLine})
        Me.catSketch.Name = "catSketch"
        Me.catSketch.Properties.Caption = "Sketch"
        '
        'rowcolGridColor
        '
        Me.rowcolGridColor.Height = 20
        Me.rowcolGridColor.Name = "rowcolGridColor"
        Me.rowcolGridColor.Properties.Caption = "Grid"
        Me.rowcolGridColor.Properties.FieldName = "colGridColor"
        Me.rowcolGridColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolConstrainConstructionColor
        '
        Me.rowcolConstrainConstructionColor.Name = "rowcolConstrainConstructionColor"
        Me.rowcolConstrainConstructionColor.Properties.Caption = "Constrain Construction"
        Me.rowcolConstrainConstructionColor.Properties.FieldName = "colConstrainConstructionColor"
        Me.rowcolConstrainConstructionColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolConstrainCurveColor
        '
        Me.rowcolConstrainCurveColor.Name = "rowcolConstrainCurveColor"
        Me.rowcolConstrainCurveColor.Properties.Caption = "Constrain Curve"
        Me.rowcolConstrainCurveColor.Properties.FieldName = "colConstrainCurveColor"
        Me.rowcolConstrainCurveColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolSketchPreviewColor
        '
        Me.rowcolSketchPreviewColor.Name = "rowcolSketchPreviewColor"
        Me.rowcolSketchPreviewColor.Properties.Caption = "Sketch Preview"
        Me.rowcolSketchPreviewColor.Properties.FieldName = "colSketchPreviewColor"
        Me.rowcolSketchPreviewColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolUnderConstrainCurveColor
        '
        Me.rowcolUnderConstrainCurveColor.Name = "rowcolUnderConstrainCurveColor"
        Me.rowcolUnderConstrainCurveColor.Properties.Caption = "Under Constrain Curve"
        Me.rowcolUnderConstrainCurveColor.Properties.FieldName = "colUnderConstrainCurveColor"
        Me.rowcolUnderConstrainCurveColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolOverConstrainCurveColor
        '
        Me.rowcolOverConstrainCurveColor.Name = "rowcolOverConstrainCurveColor"
        Me.rowcolOverConstrainCurveColor.Properties.Caption = "Over-Constrain Curve"
        Me.rowcolOverConstrainCurveColor.Properties.FieldName = "colOverConstrainCurveColor"
        Me.rowcolOverConstrainCurveColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolUnderConstrainConstructionColor
        '
        Me.rowcolUnderConstrainConstructionColor.Name = "rowcolUnderConstrainConstructionColor"
        Me.rowcolUnderConstrainConstructionColor.Properties.Caption = "Under-Constrain Construction"
        Me.rowcolUnderConstrainConstructionColor.Properties.FieldName = "colUnderConstrainConstructionColor"
        Me.rowcolUnderConstrainConstructionColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolFullConstrainConstructionColor
        '
        Me.rowcolFullConstrainConstructionColor.Name = "rowcolFullConstrainConstructionColor"
        Me.rowcolFullConstrainConstructionColor.Properties.Caption = "Full Constrain Construction"
        Me.rowcolFullConstrainConstructionColor.Properties.FieldName = "colFullConstrainConstructionColor"
        Me.rowcolFullConstrainConstructionColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolOverConstrainConstructionColor
        '
        Me.rowcolOverConstrainConstructionColor.Height = 21
        Me.rowcolOverConstrainConstructionColor.Name = "rowcolOverConstrainConstructionColor"
        Me.rowcolOverConstrainConstructionColor.Properties.Caption = "Over-Constrain Construction"
        Me.rowcolOverConstrainConstructionColor.Properties.FieldName = "colOverConstrainConstructionColor"
        Me.rowcolOverConstrainConstructionColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolFullConstrainCurveColor
        '
        Me.rowcolFullConstrainCurveColor.Name = "rowcolFullConstrainCurveColor"
        Me.rowcolFullConstrainCurveColor.Properties.Caption = "Full Constrain Curve"
        Me.rowcolFullConstrainCurveColor.Properties.FieldName = "colFullConstrainCurveColor"
        Me.rowcolFullConstrainCurveColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolReferenceCurveColor
        '
        Me.rowcolReferenceCurveColor.Name = "rowcolReferenceCurveColor"
        Me.rowcolReferenceCurveColor.Properties.Caption = "Reference Curve"
        Me.rowcolReferenceCurveColor.Properties.FieldName = "colReferenceCurveColor"
        Me.rowcolReferenceCurveColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcol3DThinLine
        '
        Me.rowcol3DThinLine.Name = "rowcol3DThinLine"
        Me.rowcol3DThinLine.Properties.Caption = "3D Thin Line"
        Me.rowcol3DThinLine.Properties.FieldName = "col3DThinLine"
        Me.rowcol3DThinLine.Properties.RowEdit = Me.RepositoryItemSpinEdit
        '
        'rowcol3DThickLine
        '
        Me.rowcol3DThickLine.Name = "rowcol3DThickLine"
        Me.rowcol3DThickLine.Properties.Caption = "3D Thick Line"
        Me.rowcol3DThickLine.Properties.FieldName = "col3DThickLine"
        Me.rowcol3DThickLine.Properties.RowEdit = Me.RepositoryItemSpinEdit
        '
        'catDimension
        '
        Me.catDimension.ChildRows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.rowcolDimensionColor, Me.rowcolDrivenDimensionColor})
        Me.catDimension.Name = "catDimension"
        Me.catDimension.Properties.Caption = "Dimensions"
        '
        'rowcolDimensionColor
        '
        Me.rowcolDimensionColor.Name = "rowcolDimensionColor"
        Me.rowcolDimensionColor.Properties.Caption = "Dimension"
        Me.rowcolDimensionColor.Properties.FieldName = "colDimensionColor"
        Me.rowcolDimensionColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolDrivenDimensionColor
        '
        Me.rowcolDrivenDimensionColor.Name = "rowcolDrivenDimensionColor"
        Me.rowcolDrivenDimensionColor.Properties.Caption = "Driven Dimension"
        Me.rowcolDrivenDimensionColor.Properties.FieldName = "colDrivenDimensionColor"
        Me.rowcolDrivenDimensionColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'catOther
        '
        Me.catOther.ChildRows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.rowcolMeasureColor, Me.rowcolReticleColor, Me.rowcolSickColor, Me.rowcolBBoxEdgeColor, Me.rowcolBBoxShadedColor})
        Me.catOther.Name = "catOther"
        Me.catOther.Properties.Caption = "Other"
        '
        'rowcolMeasureColor
        '
        Me.rowcolMeasureColor.Name = "rowcolMeasureColor"
        Me.rowcolMeasureColor.Properties.Caption = "Measure"
        Me.rowcolMeasureColor.Properties.FieldName = "colMeasureColor"
        Me.rowcolMeasureColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolReticleColor
        '
        Me.rowcolReticleColor.Name = "rowcolReticleColor"
        Me.rowcolReticleColor.Properties.Caption = "Reticle"
        Me.rowcolReticleColor.Properties.FieldName = "colReticleColor"
        Me.rowcolReticleColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolSickColor
        '
        Me.rowcolSickColor.Name = "rowcolSickColor"
        Me.rowcolSickColor.Properties.Caption = "Sick"
        Me.rowcolSickColor.Properties.FieldName = "colSickColor"
        Me.rowcolSickColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolBBoxEdgeColor
        '
        Me.rowcolBBoxEdgeColor.Name = "rowcolBBoxEdgeColor"
        Me.rowcolBBoxEdgeColor.Properties.Caption = "BBox Edge"
        Me.rowcolBBoxEdgeColor.Properties.FieldName = "colBBoxEdgeColor"
        Me.rowcolBBoxEdgeColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'rowcolBBoxShadedColor
        '
        Me.rowcolBBoxShadedColor.Name = "rowcolBBoxShadedColor"
        Me.rowcolBBoxShadedColor.Properties.Caption = "BBox Shaded"
        Me.rowcolBBoxShadedColor.Properties.FieldName = "colBBoxShadedColor"
        Me.rowcolBBoxShadedColor.Properties.RowEdit = Me.RepositoryItemColorEdit
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(480, 436)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(200, 77)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Saves all edits to the registry.  It is suggested that you use the Backup - Expor" & _
            "t Registry."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel2.Controls.Add(Me.grpDocument)
        Me.Panel2.Controls.Add(Me.cbProductList)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.lstSchemeList)
        Me.Panel2.Controls.Add(Me.cmdRemove)
        Me.Panel2.Controls.Add(Me.cmdAdd)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(248, 566)
        Me.Panel2.TabIndex = 13
        '
        'grpDocument
        '
        Me.grpDocument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDocument.Controls.Add(Me.rad2DDocument)
        Me.grpDocument.Controls.Add(Me.rad3DDocument)
        Me.grpDocument.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDocument.Location = New System.Drawing.Point(8, 457)
        Me.grpDocument.Name = "grpDocument"
        Me.grpDocument.Size = New System.Drawing.Size(232, 96)
        Me.grpDocument.TabIndex = 14
        Me.grpDocument.TabStop = False
        Me.grpDocument.Text = "Edit Target"
        '
        'rad2DDocument
        '
        Me.rad2DDocument.Location = New System.Drawing.Point(16, 64)
        Me.rad2DDocument.Name = "rad2DDocument"
        Me.rad2DDocument.Size = New System.Drawing.Size(200, 24)
        Me.rad2DDocument.TabIndex = 15
        Me.rad2DDocument.Text = "2D Documents"
        '
        'rad3DDocument
        '
        Me.rad3DDocument.Checked = True
        Me.rad3DDocument.Location = New System.Drawing.Point(16, 32)
        Me.rad3DDocument.Name = "rad3DDocument"
        Me.rad3DDocument.Size = New System.Drawing.Size(200, 24)
        Me.rad3DDocument.TabIndex = 14
        Me.rad3DDocument.TabStop = True
        Me.rad3DDocument.Text = "3D Documents"
        '
        'cbProductList
        '
        Me.cbProductList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbProductList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbProductList.Location = New System.Drawing.Point(8, 32)
        Me.cbProductList.Name = "cbProductList"
        Me.cbProductList.Size = New System.Drawing.Size(232, 24)
        Me.cbProductList.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(232, 24)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Product Version"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(232, 24)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Color Schemes"
        '
        'lstSchemeList
        '
        Me.lstSchemeList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstSchemeList.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSchemeList.Appearance.Options.UseFont = True
        Me.lstSchemeList.ItemHeight = 20
        Me.lstSchemeList.Location = New System.Drawing.Point(8, 96)
        Me.lstSchemeList.Name = "lstSchemeList"
        Me.lstSchemeList.Size = New System.Drawing.Size(232, 313)
        Me.lstSchemeList.TabIndex = 9
        '
        'cmdRemove
        '
        Me.cmdRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdRemove.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemove.Appearance.Options.UseFont = True
        Me.cmdRemove.Location = New System.Drawing.Point(128, 417)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(112, 32)
        Me.cmdRemove.TabIndex = 8
        Me.cmdRemove.Text = "Remove"
        Me.cmdRemove.ToolTip = "Delete an existing color scheme"
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.Appearance.Options.UseFont = True
        Me.cmdAdd.Location = New System.Drawing.Point(8, 417)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(112, 32)
        Me.cmdAdd.TabIndex = 7
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.ToolTip = "Add a new color scheme"
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuBackup, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRefresh, Me.mnuExit})
        Me.mnuFile.Text = "File"
        '
        'mnuRefresh
        '
        Me.mnuRefresh.Index = 0
        Me.mnuRefresh.Text = "Refresh"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 1
        Me.mnuExit.Text = "Exit"
        '
        'mnuBackup
        '
        Me.mnuBackup.Index = 1
        Me.mnuBackup.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExport, Me.mnuImport})
        Me.mnuBackup.Text = "Backup"
        '
        'mnuExport
        '
        Me.mnuExport.Index = 0
        Me.mnuExport.Text = "Registry Export"
        '
        'mnuImport
        '
        Me.mnuImport.Index = 1
        Me.mnuImport.Text = "Registry Import"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 2
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAbout})
        Me.mnuHelp.Text = "Help"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 0
        Me.mnuAbout.Text = "About"
        '
        'FColorSchemeEditor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.ClientSize = New System.Drawing.Size(936, 566)
        Me.Controls.Add(Me.pnlBackground)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu
        Me.Name = "FColorSchemeEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inventor Color Scheme Editor"
        CType(Me.dsSchemeColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBackground.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.trkAlpha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridColorScheme, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.grpDocument.ResumeLayout(False)
        CType(Me.lstSchemeList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
