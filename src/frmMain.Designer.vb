<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.gridFiles = New DevExpress.XtraGrid.GridControl()
        Me.gvFiles = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.repChkEdit = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.txtFolder = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.luDocType = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.cmdShowFiles = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.progFile = New DevExpress.XtraEditors.ProgressBarControl()
        Me.lblProgress = New DevExpress.XtraEditors.LabelControl()
        Me.cmdUpload = New DevExpress.XtraEditors.SimpleButton()
        Me.dlgFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.cmdShowLastDocs = New DevExpress.XtraEditors.SimpleButton()
        Me.ToolTipController2 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblDocs = New DevExpress.XtraEditors.LabelControl()
        Me.cmdSettings = New DevExpress.XtraEditors.SimpleButton()
        Me.lblCompanyName = New DevExpress.XtraEditors.LabelControl()
        Me.cmdShowUsers = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdChange = New DevExpress.XtraEditors.SimpleButton()
        Me.pbHeader = New System.Windows.Forms.PictureBox()
        Me.progAll = New DevExpress.XtraEditors.ProgressBarControl()
        Me.lblAll = New DevExpress.XtraEditors.LabelControl()
        CType(Me.gridFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repChkEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFolder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.luDocType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.progFile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.pbHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.progAll.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridFiles
        '
        Me.gridFiles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.gridFiles.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gridFiles.Location = New System.Drawing.Point(12, 26)
        Me.gridFiles.MainView = Me.gvFiles
        Me.gridFiles.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gridFiles.Name = "gridFiles"
        Me.gridFiles.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repChkEdit})
        Me.gridFiles.Size = New System.Drawing.Size(843, 404)
        Me.gridFiles.TabIndex = 0
        Me.gridFiles.ToolTipController = Me.ToolTipController1
        Me.gridFiles.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvFiles})
        '
        'gvFiles
        '
        Me.gvFiles.Appearance.ColumnFilterButton.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.ColumnFilterButton.Options.UseFont = True
        Me.gvFiles.Appearance.ColumnFilterButtonActive.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.ColumnFilterButtonActive.Options.UseFont = True
        Me.gvFiles.Appearance.CustomizationFormHint.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.CustomizationFormHint.Options.UseFont = True
        Me.gvFiles.Appearance.DetailTip.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.DetailTip.Options.UseFont = True
        Me.gvFiles.Appearance.Empty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.Empty.Options.UseFont = True
        Me.gvFiles.Appearance.EvenRow.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.EvenRow.Options.UseFont = True
        Me.gvFiles.Appearance.FilterCloseButton.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.FilterCloseButton.Options.UseFont = True
        Me.gvFiles.Appearance.FilterPanel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.FilterPanel.Options.UseFont = True
        Me.gvFiles.Appearance.FixedLine.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.FixedLine.Options.UseFont = True
        Me.gvFiles.Appearance.FocusedCell.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.FocusedCell.Options.UseFont = True
        Me.gvFiles.Appearance.FocusedRow.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.FocusedRow.Options.UseFont = True
        Me.gvFiles.Appearance.FooterPanel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.FooterPanel.Options.UseFont = True
        Me.gvFiles.Appearance.GroupButton.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.GroupButton.Options.UseFont = True
        Me.gvFiles.Appearance.GroupFooter.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.GroupFooter.Options.UseFont = True
        Me.gvFiles.Appearance.GroupPanel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.GroupPanel.Options.UseFont = True
        Me.gvFiles.Appearance.GroupRow.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.GroupRow.Options.UseFont = True
        Me.gvFiles.Appearance.HeaderPanel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.HeaderPanel.Options.UseFont = True
        Me.gvFiles.Appearance.HideSelectionRow.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.HideSelectionRow.Options.UseFont = True
        Me.gvFiles.Appearance.HorzLine.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.HorzLine.Options.UseFont = True
        Me.gvFiles.Appearance.OddRow.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.OddRow.Options.UseFont = True
        Me.gvFiles.Appearance.Preview.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.Preview.Options.UseFont = True
        Me.gvFiles.Appearance.Row.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.Row.Options.UseFont = True
        Me.gvFiles.Appearance.RowSeparator.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.RowSeparator.Options.UseFont = True
        Me.gvFiles.Appearance.SelectedRow.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.SelectedRow.Options.UseFont = True
        Me.gvFiles.Appearance.TopNewRow.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.TopNewRow.Options.UseFont = True
        Me.gvFiles.Appearance.VertLine.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.VertLine.Options.UseFont = True
        Me.gvFiles.Appearance.ViewCaption.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gvFiles.Appearance.ViewCaption.Options.UseFont = True
        Me.gvFiles.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn4, Me.GridColumn3})
        Me.gvFiles.GridControl = Me.gridFiles
        Me.gvFiles.Name = "gvFiles"
        Me.gvFiles.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvFiles.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gvFiles.OptionsBehavior.Editable = False
        Me.gvFiles.OptionsBehavior.ReadOnly = True
        Me.gvFiles.OptionsCustomization.AllowColumnMoving = False
        Me.gvFiles.OptionsCustomization.AllowColumnResizing = False
        Me.gvFiles.OptionsCustomization.AllowFilter = False
        Me.gvFiles.OptionsCustomization.AllowGroup = False
        Me.gvFiles.OptionsCustomization.AllowQuickHideColumns = False
        Me.gvFiles.OptionsMenu.EnableColumnMenu = False
        Me.gvFiles.OptionsMenu.EnableFooterMenu = False
        Me.gvFiles.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvFiles.OptionsMenu.ShowAutoFilterRowItem = False
        Me.gvFiles.OptionsMenu.ShowDateTimeGroupIntervalItems = False
        Me.gvFiles.OptionsMenu.ShowGroupSortSummaryItems = False
        Me.gvFiles.OptionsView.EnableAppearanceEvenRow = True
        Me.gvFiles.OptionsView.EnableAppearanceOddRow = True
        Me.gvFiles.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.gvFiles.OptionsView.ShowGroupPanel = False
        Me.gvFiles.OptionsView.ShowIndicator = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Filename"
        Me.GridColumn1.FieldName = "filename"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.AllowFocus = False
        Me.GridColumn1.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn1.OptionsColumn.AllowIncrementalSearch = False
        Me.GridColumn1.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn1.OptionsColumn.AllowMove = False
        Me.GridColumn1.OptionsColumn.AllowShowHide = False
        Me.GridColumn1.OptionsColumn.AllowSize = False
        Me.GridColumn1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn1.OptionsColumn.ReadOnly = True
        Me.GridColumn1.OptionsColumn.ShowInCustomizationForm = False
        Me.GridColumn1.OptionsColumn.TabStop = False
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 466
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "User"
        Me.GridColumn2.FieldName = "user"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.AllowFocus = False
        Me.GridColumn2.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn2.OptionsColumn.AllowIncrementalSearch = False
        Me.GridColumn2.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn2.OptionsColumn.AllowMove = False
        Me.GridColumn2.OptionsColumn.AllowShowHide = False
        Me.GridColumn2.OptionsColumn.AllowSize = False
        Me.GridColumn2.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn2.OptionsColumn.ReadOnly = True
        Me.GridColumn2.OptionsColumn.ShowInCustomizationForm = False
        Me.GridColumn2.OptionsColumn.TabStop = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 174
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn4.Caption = "Status"
        Me.GridColumn4.ColumnEdit = Me.repChkEdit
        Me.GridColumn4.FieldName = "status"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.AllowFocus = False
        Me.GridColumn4.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn4.OptionsColumn.AllowIncrementalSearch = False
        Me.GridColumn4.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn4.OptionsColumn.AllowMove = False
        Me.GridColumn4.OptionsColumn.AllowShowHide = False
        Me.GridColumn4.OptionsColumn.AllowSize = False
        Me.GridColumn4.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn4.OptionsColumn.ReadOnly = True
        Me.GridColumn4.OptionsColumn.ShowInCustomizationForm = False
        Me.GridColumn4.OptionsColumn.TabStop = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        Me.GridColumn4.Width = 74
        '
        'repChkEdit
        '
        Me.repChkEdit.AllowGrayed = True
        Me.repChkEdit.AutoHeight = False
        Me.repChkEdit.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.UserDefined
        Me.repChkEdit.ImageIndexChecked = 1
        Me.repChkEdit.ImageIndexGrayed = 0
        Me.repChkEdit.ImageIndexUnchecked = 2
        Me.repChkEdit.Images = Me.ImageList1
        Me.repChkEdit.Name = "repChkEdit"
        Me.repChkEdit.ValueChecked = 1
        Me.repChkEdit.ValueGrayed = "0"
        Me.repChkEdit.ValueUnchecked = 2
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "delete_48.png")
        Me.ImageList1.Images.SetKeyName(1, "up_48.png")
        Me.ImageList1.Images.SetKeyName(2, "star_48.png")
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.Caption = "Upload?"
        Me.GridColumn3.ColumnEdit = Me.repChkEdit
        Me.GridColumn3.FieldName = "upload"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowFocus = False
        Me.GridColumn3.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn3.OptionsColumn.AllowIncrementalSearch = False
        Me.GridColumn3.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn3.OptionsColumn.AllowMove = False
        Me.GridColumn3.OptionsColumn.AllowShowHide = False
        Me.GridColumn3.OptionsColumn.AllowSize = False
        Me.GridColumn3.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn3.OptionsColumn.ReadOnly = True
        Me.GridColumn3.OptionsColumn.ShowInCustomizationForm = False
        Me.GridColumn3.OptionsColumn.TabStop = False
        Me.GridColumn3.Width = 90
        '
        'ToolTipController1
        '
        Me.ToolTipController1.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolTipController1.Appearance.Options.UseFont = True
        Me.ToolTipController1.AppearanceTitle.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolTipController1.AppearanceTitle.Options.UseFont = True
        Me.ToolTipController1.ImageIndex = 1
        Me.ToolTipController1.ImageList = Me.ImageList1
        Me.ToolTipController1.Rounded = True
        Me.ToolTipController1.RoundRadius = 10
        Me.ToolTipController1.ShowBeak = True
        '
        'txtFolder
        '
        Me.txtFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFolder.EditValue = ""
        Me.txtFolder.Location = New System.Drawing.Point(222, 46)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolder.Properties.Appearance.Options.UseFont = True
        Me.txtFolder.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFolder.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtFolder.Size = New System.Drawing.Size(470, 22)
        Me.txtFolder.TabIndex = 4
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Location = New System.Drawing.Point(224, 30)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(30, 14)
        Me.LabelControl3.TabIndex = 5
        Me.LabelControl3.Text = "Folder"
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.Controls.Add(Me.luDocType)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.cmdShowFiles)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.txtFolder)
        Me.GroupControl2.Location = New System.Drawing.Point(-2, 47)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(863, 77)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.Text = "Type && Location"
        '
        'luDocType
        '
        Me.luDocType.Location = New System.Drawing.Point(11, 46)
        Me.luDocType.Name = "luDocType"
        Me.luDocType.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.luDocType.Properties.Appearance.Options.UseFont = True
        Me.luDocType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.luDocType.Size = New System.Drawing.Size(186, 22)
        Me.luDocType.TabIndex = 8
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Location = New System.Drawing.Point(13, 30)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(75, 14)
        Me.LabelControl5.TabIndex = 7
        Me.LabelControl5.Text = "Document Type"
        '
        'cmdShowFiles
        '
        Me.cmdShowFiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdShowFiles.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShowFiles.Appearance.Options.UseFont = True
        Me.cmdShowFiles.Image = CType(resources.GetObject("cmdShowFiles.Image"), System.Drawing.Image)
        Me.cmdShowFiles.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cmdShowFiles.Location = New System.Drawing.Point(711, 27)
        Me.cmdShowFiles.Name = "cmdShowFiles"
        Me.cmdShowFiles.Size = New System.Drawing.Size(144, 41)
        Me.cmdShowFiles.TabIndex = 6
        Me.cmdShowFiles.Text = "Show Files"
        '
        'GroupControl3
        '
        Me.GroupControl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupControl3.Controls.Add(Me.gridFiles)
        Me.GroupControl3.Location = New System.Drawing.Point(-2, 123)
        Me.GroupControl3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(864, 436)
        Me.GroupControl3.TabIndex = 3
        Me.GroupControl3.Text = "Files"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Appearance.Options.UseFont = True
        Me.cmdCancel.Appearance.Options.UseTextOptions = True
        Me.cmdCancel.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdCancel.Enabled = False
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cmdCancel.Location = New System.Drawing.Point(571, 564)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(138, 40)
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.Text = "Cancel"
        '
        'progFile
        '
        Me.progFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.progFile.Location = New System.Drawing.Point(10, 587)
        Me.progFile.Name = "progFile"
        Me.progFile.Size = New System.Drawing.Size(125, 17)
        Me.progFile.TabIndex = 10
        Me.progFile.Visible = False
        '
        'lblProgress
        '
        Me.lblProgress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProgress.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgress.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lblProgress.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblProgress.Location = New System.Drawing.Point(141, 586)
        Me.lblProgress.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(364, 21)
        Me.lblProgress.TabIndex = 9
        Me.lblProgress.Text = "Sending File ABCD1234.PDF"
        Me.lblProgress.Visible = False
        '
        'cmdUpload
        '
        Me.cmdUpload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUpload.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpload.Appearance.Options.UseFont = True
        Me.cmdUpload.Image = CType(resources.GetObject("cmdUpload.Image"), System.Drawing.Image)
        Me.cmdUpload.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cmdUpload.Location = New System.Drawing.Point(715, 564)
        Me.cmdUpload.Name = "cmdUpload"
        Me.cmdUpload.Size = New System.Drawing.Size(138, 40)
        Me.cmdUpload.TabIndex = 8
        Me.cmdUpload.Text = "Upload Files"
        '
        'PanelControl2
        '
        Me.PanelControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl2.Appearance.BackColor2 = System.Drawing.Color.White
        Me.PanelControl2.Appearance.Options.UseBackColor = True
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.PanelControl2.Controls.Add(Me.cmdShowLastDocs)
        Me.PanelControl2.Controls.Add(Me.lblDocs)
        Me.PanelControl2.Controls.Add(Me.cmdSettings)
        Me.PanelControl2.Controls.Add(Me.lblCompanyName)
        Me.PanelControl2.Controls.Add(Me.cmdShowUsers)
        Me.PanelControl2.Controls.Add(Me.cmdChange)
        Me.PanelControl2.Controls.Add(Me.pbHeader)
        Me.PanelControl2.Location = New System.Drawing.Point(-1, -1)
        Me.PanelControl2.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.PanelControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(863, 49)
        Me.PanelControl2.TabIndex = 29
        '
        'cmdShowLastDocs
        '
        Me.cmdShowLastDocs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdShowLastDocs.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShowLastDocs.Appearance.Options.UseFont = True
        Me.cmdShowLastDocs.Appearance.Options.UseTextOptions = True
        Me.cmdShowLastDocs.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdShowLastDocs.Image = CType(resources.GetObject("cmdShowLastDocs.Image"), System.Drawing.Image)
        Me.cmdShowLastDocs.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cmdShowLastDocs.Location = New System.Drawing.Point(676, 4)
        Me.cmdShowLastDocs.Name = "cmdShowLastDocs"
        Me.cmdShowLastDocs.Size = New System.Drawing.Size(40, 40)
        Me.cmdShowLastDocs.TabIndex = 35
        Me.cmdShowLastDocs.ToolTip = "Use this button to display the most recent documents uploaded for this company"
        Me.cmdShowLastDocs.ToolTipController = Me.ToolTipController2
        Me.cmdShowLastDocs.ToolTipTitle = "Show Last Documents"
        '
        'ToolTipController2
        '
        Me.ToolTipController2.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolTipController2.Appearance.Options.UseFont = True
        Me.ToolTipController2.AppearanceTitle.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolTipController2.AppearanceTitle.Options.UseFont = True
        Me.ToolTipController2.ImageIndex = 0
        Me.ToolTipController2.ImageList = Me.ImageList2
        Me.ToolTipController2.Rounded = True
        Me.ToolTipController2.RoundRadius = 10
        Me.ToolTipController2.ShowBeak = True
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "info_48.png")
        '
        'lblDocs
        '
        Me.lblDocs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDocs.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDocs.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblDocs.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblDocs.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lblDocs.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lblDocs.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblDocs.Location = New System.Drawing.Point(119, 30)
        Me.lblDocs.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDocs.Name = "lblDocs"
        Me.lblDocs.Size = New System.Drawing.Size(551, 17)
        Me.lblDocs.TabIndex = 34
        Me.lblDocs.Text = "15 Documents uploaded on 07Aug12"
        '
        'cmdSettings
        '
        Me.cmdSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSettings.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSettings.Appearance.Options.UseFont = True
        Me.cmdSettings.Appearance.Options.UseTextOptions = True
        Me.cmdSettings.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdSettings.Image = CType(resources.GetObject("cmdSettings.Image"), System.Drawing.Image)
        Me.cmdSettings.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cmdSettings.Location = New System.Drawing.Point(768, 4)
        Me.cmdSettings.Name = "cmdSettings"
        Me.cmdSettings.Size = New System.Drawing.Size(40, 40)
        Me.cmdSettings.TabIndex = 33
        Me.cmdSettings.ToolTip = "Use this button to open the settings"
        Me.cmdSettings.ToolTipController = Me.ToolTipController2
        Me.cmdSettings.ToolTipTitle = "Settings"
        '
        'lblCompanyName
        '
        Me.lblCompanyName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCompanyName.Appearance.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyName.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblCompanyName.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblCompanyName.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lblCompanyName.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lblCompanyName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblCompanyName.Location = New System.Drawing.Point(119, 2)
        Me.lblCompanyName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(551, 24)
        Me.lblCompanyName.TabIndex = 32
        Me.lblCompanyName.Text = "Select Company"
        '
        'cmdShowUsers
        '
        Me.cmdShowUsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdShowUsers.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShowUsers.Appearance.Options.UseFont = True
        Me.cmdShowUsers.Appearance.Options.UseTextOptions = True
        Me.cmdShowUsers.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdShowUsers.Image = CType(resources.GetObject("cmdShowUsers.Image"), System.Drawing.Image)
        Me.cmdShowUsers.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cmdShowUsers.Location = New System.Drawing.Point(814, 4)
        Me.cmdShowUsers.Name = "cmdShowUsers"
        Me.cmdShowUsers.Size = New System.Drawing.Size(40, 40)
        Me.cmdShowUsers.TabIndex = 31
        Me.cmdShowUsers.ToolTip = "Use this button to show the users for this company"
        Me.cmdShowUsers.ToolTipController = Me.ToolTipController2
        Me.cmdShowUsers.ToolTipTitle = "Show Users"
        '
        'cmdChange
        '
        Me.cmdChange.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdChange.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChange.Appearance.Options.UseFont = True
        Me.cmdChange.Appearance.Options.UseTextOptions = True
        Me.cmdChange.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.cmdChange.Image = CType(resources.GetObject("cmdChange.Image"), System.Drawing.Image)
        Me.cmdChange.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cmdChange.Location = New System.Drawing.Point(722, 4)
        Me.cmdChange.Name = "cmdChange"
        Me.cmdChange.Size = New System.Drawing.Size(40, 40)
        Me.cmdChange.TabIndex = 30
        Me.cmdChange.ToolTip = "Use this button to go back to the company selection"
        Me.cmdChange.ToolTipController = Me.ToolTipController2
        Me.cmdChange.ToolTipTitle = "Change Company"
        '
        'pbHeader
        '
        Me.pbHeader.BackColor = System.Drawing.Color.White
        Me.pbHeader.Location = New System.Drawing.Point(-1, 2)
        Me.pbHeader.Name = "pbHeader"
        Me.pbHeader.Size = New System.Drawing.Size(114, 46)
        Me.pbHeader.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbHeader.TabIndex = 30
        Me.pbHeader.TabStop = False
        '
        'progAll
        '
        Me.progAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.progAll.Location = New System.Drawing.Point(10, 566)
        Me.progAll.Name = "progAll"
        Me.progAll.Size = New System.Drawing.Size(125, 17)
        Me.progAll.TabIndex = 13
        Me.progAll.Visible = False
        '
        'lblAll
        '
        Me.lblAll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAll.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAll.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lblAll.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblAll.Location = New System.Drawing.Point(141, 565)
        Me.lblAll.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblAll.Name = "lblAll"
        Me.lblAll.Size = New System.Drawing.Size(364, 21)
        Me.lblAll.TabIndex = 12
        Me.lblAll.Text = "Overall Progress"
        Me.lblAll.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(860, 609)
        Me.Controls.Add(Me.lblAll)
        Me.Controls.Add(Me.progAll)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.progFile)
        Me.Controls.Add(Me.cmdUpload)
        Me.Controls.Add(Me.lblProgress)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MinimumSize = New System.Drawing.Size(749, 529)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "priroRo Deposit File Uploader"
        CType(Me.gridFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repChkEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFolder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.luDocType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.progFile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.pbHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.progAll.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridFiles As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvFiles As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtFolder As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmdShowFiles As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmdUpload As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents progFile As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents lblProgress As DevExpress.XtraEditors.LabelControl
    Friend WithEvents luDocType As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dlgFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents repChkEdit As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents progAll As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents lblAll As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pbHeader As System.Windows.Forms.PictureBox
    Friend WithEvents cmdChange As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cmdShowUsers As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblCompanyName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents cmdSettings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ToolTipController2 As DevExpress.Utils.ToolTipController
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents lblDocs As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmdShowLastDocs As DevExpress.XtraEditors.SimpleButton

End Class
