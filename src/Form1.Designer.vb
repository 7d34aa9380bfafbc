<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container
        Dim StyleFormatCondition1 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition
        Dim StyleFormatCondition2 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition
        Dim StyleFormatCondition3 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition
        Me.colS = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.DataSet1 = New System.Data.DataSet
        Me.DataTable1 = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn4 = New System.Data.DataColumn
        Me.DataColumn5 = New System.Data.DataColumn
        Me.DataColumn6 = New System.Data.DataColumn
        Me.DataColumn7 = New System.Data.DataColumn
        Me.DataColumn8 = New System.Data.DataColumn
        Me.DataColumn9 = New System.Data.DataColumn
        Me.DataColumn10 = New System.Data.DataColumn
        Me.DataColumn11 = New System.Data.DataColumn
        Me.DataColumn12 = New System.Data.DataColumn
        Me.DataColumn13 = New System.Data.DataColumn
        Me.DataColumn14 = New System.Data.DataColumn
        Me.DataColumn15 = New System.Data.DataColumn
        Me.DataColumn16 = New System.Data.DataColumn
        Me.DataColumn17 = New System.Data.DataColumn
        Me.DataColumn18 = New System.Data.DataColumn
        Me.DataColumn19 = New System.Data.DataColumn
        Me.DataColumn20 = New System.Data.DataColumn
        Me.DataColumn21 = New System.Data.DataColumn
        Me.DataColumn22 = New System.Data.DataColumn
        Me.DataColumn23 = New System.Data.DataColumn
        Me.DataColumn24 = New System.Data.DataColumn
        Me.DataColumn25 = New System.Data.DataColumn
        Me.DataColumn26 = New System.Data.DataColumn
        Me.DataColumn27 = New System.Data.DataColumn
        Me.DataColumn28 = New System.Data.DataColumn
        Me.DataColumn29 = New System.Data.DataColumn
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colWEST = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPR = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colP1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colHEAT_NO = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colP2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPH = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colWELTERIX_MAT_CODE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colOUT_DATE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colVENDOR = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colWELTERIX_CUST_CODE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colP3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colP4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colWT = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colKG1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colP5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colGR_DATE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTHS = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPH2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colKG2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPLANNING_NO = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPACK_NO = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colP6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colP7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colP8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colP9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colX = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.BtnExport = New DevExpress.XtraEditors.SimpleButton
        Me.BtnPreview = New DevExpress.XtraEditors.SimpleButton
        Me.TbxFromDate = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.FtpConnection1 = New EnterpriseDT.Net.Ftp.FTPConnection(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.TbxFromDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'colS
        '
        Me.colS.Caption = "S"
        Me.colS.FieldName = "S"
        Me.colS.Name = "colS"
        Me.colS.Visible = True
        Me.colS.VisibleIndex = 2
        Me.colS.Width = 38
        '
        'Panel1
        '
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.LabelControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(955, 55)
        Me.Panel1.TabIndex = 2
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Century Gothic", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Location = New System.Drawing.Point(12, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(588, 33)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "TT_EXPORT  Northwind Trading Cutting Data Export"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.GridControl1)
        Me.PanelControl1.Controls.Add(Me.PanelControl2)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 55)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(955, 565)
        Me.PanelControl1.TabIndex = 3
        Me.PanelControl1.Text = "PanelControl1"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.DataMember = "Table1"
        Me.GridControl1.DataSource = Me.DataSet1
        '
        'GridControl1.EmbeddedNavigator
        '
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(5, 56)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(945, 499)
        Me.GridControl1.TabIndex = 2
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17, Me.DataColumn18, Me.DataColumn19, Me.DataColumn20, Me.DataColumn21, Me.DataColumn22, Me.DataColumn23, Me.DataColumn24, Me.DataColumn25, Me.DataColumn26, Me.DataColumn27, Me.DataColumn28, Me.DataColumn29})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "WEST"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "PR"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "S"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "P1"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "HEAT_NO"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "P2"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "PH"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "WELTERIX_MAT_CODE"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "OUT_DATE"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "VENDOR"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "WELTERIX_CUST_CODE"
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "P3"
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "P4"
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "WT"
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "KG1"
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "P5"
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "GR_DATE"
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = "THS"
        '
        'DataColumn19
        '
        Me.DataColumn19.ColumnName = "PH2"
        '
        'DataColumn20
        '
        Me.DataColumn20.ColumnName = "KG2"
        '
        'DataColumn21
        '
        Me.DataColumn21.ColumnName = "PLANNING_NO"
        '
        'DataColumn22
        '
        Me.DataColumn22.ColumnName = "PACK_NO"
        '
        'DataColumn23
        '
        Me.DataColumn23.ColumnName = "P6"
        '
        'DataColumn24
        '
        Me.DataColumn24.ColumnName = "P7"
        '
        'DataColumn25
        '
        Me.DataColumn25.ColumnName = "P8"
        '
        'DataColumn26
        '
        Me.DataColumn26.ColumnName = "P9"
        '
        'DataColumn27
        '
        Me.DataColumn27.ColumnName = "X"
        '
        'DataColumn28
        '
        Me.DataColumn28.ColumnName = "M_MAT_NO"
        '
        'DataColumn29
        '
        Me.DataColumn29.ColumnName = "M_ORDER"
        '
        'GridView1
        '
        Me.GridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView1.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colWEST, Me.colPR, Me.colS, Me.colP1, Me.colHEAT_NO, Me.colP2, Me.colPH, Me.colWELTERIX_MAT_CODE, Me.colOUT_DATE, Me.colVENDOR, Me.colWELTERIX_CUST_CODE, Me.colP3, Me.colP4, Me.colWT, Me.colKG1, Me.colP5, Me.colGR_DATE, Me.colTHS, Me.colPH2, Me.colKG2, Me.colPLANNING_NO, Me.colPACK_NO, Me.colP6, Me.colP7, Me.colP8, Me.colP9, Me.colX})
        StyleFormatCondition1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        StyleFormatCondition1.Appearance.Options.UseBackColor = True
        StyleFormatCondition1.ApplyToRow = True
        StyleFormatCondition1.Column = Me.colS
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition1.Value1 = "H"
        StyleFormatCondition2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        StyleFormatCondition2.Appearance.Options.UseBackColor = True
        StyleFormatCondition2.ApplyToRow = True
        StyleFormatCondition2.Column = Me.colS
        StyleFormatCondition2.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition2.Value1 = "I"
        StyleFormatCondition3.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        StyleFormatCondition3.Appearance.Options.UseBackColor = True
        StyleFormatCondition3.ApplyToRow = True
        StyleFormatCondition3.Column = Me.colS
        StyleFormatCondition3.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition3.Value1 = "C"
        Me.GridView1.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition1, StyleFormatCondition2, StyleFormatCondition3})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsPrint.AutoWidth = False
        Me.GridView1.OptionsPrint.UsePrintStyles = True
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        '
        'colWEST
        '
        Me.colWEST.Caption = "WEST"
        Me.colWEST.FieldName = "WEST"
        Me.colWEST.Name = "colWEST"
        Me.colWEST.Visible = True
        Me.colWEST.VisibleIndex = 0
        Me.colWEST.Width = 58
        '
        'colPR
        '
        Me.colPR.Caption = "PR"
        Me.colPR.FieldName = "PR"
        Me.colPR.Name = "colPR"
        Me.colPR.Visible = True
        Me.colPR.VisibleIndex = 1
        Me.colPR.Width = 56
        '
        'colP1
        '
        Me.colP1.Caption = "P1"
        Me.colP1.FieldName = "P1"
        Me.colP1.Name = "colP1"
        Me.colP1.Visible = True
        Me.colP1.VisibleIndex = 3
        Me.colP1.Width = 20
        '
        'colHEAT_NO
        '
        Me.colHEAT_NO.Caption = "HEAT_NO"
        Me.colHEAT_NO.FieldName = "HEAT_NO"
        Me.colHEAT_NO.Name = "colHEAT_NO"
        Me.colHEAT_NO.Visible = True
        Me.colHEAT_NO.VisibleIndex = 4
        Me.colHEAT_NO.Width = 106
        '
        'colP2
        '
        Me.colP2.Caption = "P2"
        Me.colP2.FieldName = "P2"
        Me.colP2.Name = "colP2"
        Me.colP2.Visible = True
        Me.colP2.VisibleIndex = 5
        Me.colP2.Width = 20
        '
        'colPH
        '
        Me.colPH.Caption = "PH"
        Me.colPH.FieldName = "PH"
        Me.colPH.Name = "colPH"
        Me.colPH.Visible = True
        Me.colPH.VisibleIndex = 6
        Me.colPH.Width = 82
        '
        'colWELTERIX_MAT_CODE
        '
        Me.colWELTERIX_MAT_CODE.Caption = "WELTERIX_MAT_CODE"
        Me.colWELTERIX_MAT_CODE.FieldName = "WELTERIX_MAT_CODE"
        Me.colWELTERIX_MAT_CODE.Name = "colWELTERIX_MAT_CODE"
        Me.colWELTERIX_MAT_CODE.Visible = True
        Me.colWELTERIX_MAT_CODE.VisibleIndex = 7
        Me.colWELTERIX_MAT_CODE.Width = 162
        '
        'colOUT_DATE
        '
        Me.colOUT_DATE.Caption = "OUT_DATE"
        Me.colOUT_DATE.FieldName = "OUT_DATE"
        Me.colOUT_DATE.Name = "colOUT_DATE"
        Me.colOUT_DATE.Visible = True
        Me.colOUT_DATE.VisibleIndex = 8
        Me.colOUT_DATE.Width = 302
        '
        'colVENDOR
        '
        Me.colVENDOR.Caption = "VENDOR"
        Me.colVENDOR.FieldName = "VENDOR"
        Me.colVENDOR.Name = "colVENDOR"
        Me.colVENDOR.Visible = True
        Me.colVENDOR.VisibleIndex = 9
        Me.colVENDOR.Width = 84
        '
        'colWELTERIX_CUST_CODE
        '
        Me.colWELTERIX_CUST_CODE.Caption = "WELTERIX_CUST_CODE"
        Me.colWELTERIX_CUST_CODE.FieldName = "WELTERIX_CUST_CODE"
        Me.colWELTERIX_CUST_CODE.Name = "colWELTERIX_CUST_CODE"
        Me.colWELTERIX_CUST_CODE.Visible = True
        Me.colWELTERIX_CUST_CODE.VisibleIndex = 10
        Me.colWELTERIX_CUST_CODE.Width = 144
        '
        'colP3
        '
        Me.colP3.Caption = "P3"
        Me.colP3.FieldName = "P3"
        Me.colP3.Name = "colP3"
        Me.colP3.Visible = True
        Me.colP3.VisibleIndex = 11
        Me.colP3.Width = 20
        '
        'colP4
        '
        Me.colP4.Caption = "P4"
        Me.colP4.FieldName = "P4"
        Me.colP4.Name = "colP4"
        Me.colP4.Visible = True
        Me.colP4.VisibleIndex = 12
        Me.colP4.Width = 20
        '
        'colWT
        '
        Me.colWT.Caption = "WT"
        Me.colWT.FieldName = "WT"
        Me.colWT.Name = "colWT"
        Me.colWT.Visible = True
        Me.colWT.VisibleIndex = 13
        '
        'colKG1
        '
        Me.colKG1.Caption = "KG1"
        Me.colKG1.FieldName = "KG1"
        Me.colKG1.Name = "colKG1"
        Me.colKG1.Visible = True
        Me.colKG1.VisibleIndex = 14
        Me.colKG1.Width = 53
        '
        'colP5
        '
        Me.colP5.Caption = "P5"
        Me.colP5.FieldName = "P5"
        Me.colP5.Name = "colP5"
        Me.colP5.Visible = True
        Me.colP5.VisibleIndex = 15
        Me.colP5.Width = 20
        '
        'colGR_DATE
        '
        Me.colGR_DATE.Caption = "GR_DATE"
        Me.colGR_DATE.FieldName = "GR_DATE"
        Me.colGR_DATE.Name = "colGR_DATE"
        Me.colGR_DATE.Visible = True
        Me.colGR_DATE.VisibleIndex = 16
        Me.colGR_DATE.Width = 142
        '
        'colTHS
        '
        Me.colTHS.Caption = "THS"
        Me.colTHS.FieldName = "THS"
        Me.colTHS.Name = "colTHS"
        Me.colTHS.Visible = True
        Me.colTHS.VisibleIndex = 17
        Me.colTHS.Width = 70
        '
        'colPH2
        '
        Me.colPH2.Caption = "PH2"
        Me.colPH2.FieldName = "PH2"
        Me.colPH2.Name = "colPH2"
        Me.colPH2.Visible = True
        Me.colPH2.VisibleIndex = 18
        Me.colPH2.Width = 70
        '
        'colKG2
        '
        Me.colKG2.Caption = "KG2"
        Me.colKG2.FieldName = "KG2"
        Me.colKG2.Name = "colKG2"
        Me.colKG2.Visible = True
        Me.colKG2.VisibleIndex = 19
        Me.colKG2.Width = 55
        '
        'colPLANNING_NO
        '
        Me.colPLANNING_NO.Caption = "PLANNING_NO"
        Me.colPLANNING_NO.FieldName = "PLANNING_NO"
        Me.colPLANNING_NO.Name = "colPLANNING_NO"
        Me.colPLANNING_NO.Visible = True
        Me.colPLANNING_NO.VisibleIndex = 20
        Me.colPLANNING_NO.Width = 121
        '
        'colPACK_NO
        '
        Me.colPACK_NO.Caption = "PACK_NO"
        Me.colPACK_NO.FieldName = "PACK_NO"
        Me.colPACK_NO.Name = "colPACK_NO"
        Me.colPACK_NO.Visible = True
        Me.colPACK_NO.VisibleIndex = 21
        Me.colPACK_NO.Width = 138
        '
        'colP6
        '
        Me.colP6.Caption = "P6"
        Me.colP6.FieldName = "P6"
        Me.colP6.Name = "colP6"
        Me.colP6.Visible = True
        Me.colP6.VisibleIndex = 22
        Me.colP6.Width = 20
        '
        'colP7
        '
        Me.colP7.Caption = "P7"
        Me.colP7.FieldName = "P7"
        Me.colP7.Name = "colP7"
        Me.colP7.Visible = True
        Me.colP7.VisibleIndex = 23
        Me.colP7.Width = 20
        '
        'colP8
        '
        Me.colP8.Caption = "P8"
        Me.colP8.FieldName = "P8"
        Me.colP8.Name = "colP8"
        Me.colP8.Visible = True
        Me.colP8.VisibleIndex = 24
        Me.colP8.Width = 20
        '
        'colP9
        '
        Me.colP9.Caption = "P9"
        Me.colP9.FieldName = "P9"
        Me.colP9.Name = "colP9"
        Me.colP9.Visible = True
        Me.colP9.VisibleIndex = 25
        Me.colP9.Width = 20
        '
        'colX
        '
        Me.colX.Caption = "X"
        Me.colX.FieldName = "X"
        Me.colX.Name = "colX"
        Me.colX.Visible = True
        Me.colX.VisibleIndex = 26
        Me.colX.Width = 41
        '
        'PanelControl2
        '
        Me.PanelControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl2.Controls.Add(Me.BtnExport)
        Me.PanelControl2.Controls.Add(Me.BtnPreview)
        Me.PanelControl2.Controls.Add(Me.TbxFromDate)
        Me.PanelControl2.Controls.Add(Me.LabelControl5)
        Me.PanelControl2.Location = New System.Drawing.Point(5, 6)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(945, 49)
        Me.PanelControl2.TabIndex = 0
        Me.PanelControl2.Text = "PanelControl2"
        '
        'BtnExport
        '
        Me.BtnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExport.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExport.Appearance.Options.UseFont = True
        Me.BtnExport.Location = New System.Drawing.Point(830, 5)
        Me.BtnExport.Name = "BtnExport"
        Me.BtnExport.Size = New System.Drawing.Size(110, 39)
        Me.BtnExport.TabIndex = 2
        Me.BtnExport.Text = "Export"
        '
        'BtnPreview
        '
        Me.BtnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPreview.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPreview.Appearance.Options.UseFont = True
        Me.BtnPreview.Location = New System.Drawing.Point(714, 5)
        Me.BtnPreview.Name = "BtnPreview"
        Me.BtnPreview.Size = New System.Drawing.Size(110, 39)
        Me.BtnPreview.TabIndex = 1
        Me.BtnPreview.Text = "Preview"
        '
        'TbxFromDate
        '
        Me.TbxFromDate.EnterMoveNextControl = True
        Me.TbxFromDate.Location = New System.Drawing.Point(142, 14)
        Me.TbxFromDate.Name = "TbxFromDate"
        Me.TbxFromDate.Properties.Mask.EditMask = "([012][1-9]|[123]0|31)/(0[1-9]|1[012])/[0-9]{4}"
        Me.TbxFromDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.TbxFromDate.Properties.Mask.ShowPlaceHolders = False
        Me.TbxFromDate.Size = New System.Drawing.Size(124, 20)
        Me.TbxFromDate.TabIndex = 0
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.Location = New System.Drawing.Point(41, 16)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(95, 16)
        Me.LabelControl5.TabIndex = 6
        Me.LabelControl5.Text = "Process Date :"
        '
        'FtpConnection1
        '
        Me.FtpConnection1.EventsEnabled = True
        Me.FtpConnection1.ParentControl = Nothing
        Me.FtpConnection1.Password = "<ftp-password>"
        Me.FtpConnection1.ServerAddress = "www.ftpvendor.example"
        Me.FtpConnection1.TransferNotifyInterval = 4096
        Me.FtpConnection1.UseGuiThreadIfAvailable = True
        Me.FtpConnection1.UserName = "ftpuser"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(955, 620)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.TbxFromDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colWEST As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colS As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colP1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHEAT_NO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colP2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPH As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWELTERIX_MAT_CODE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOUT_DATE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVENDOR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWELTERIX_CUST_CODE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colP3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colP4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colKG1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colP5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGR_DATE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTHS As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPH2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colKG2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPLANNING_NO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPACK_NO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colP6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colP7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colP8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colP9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colX As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BtnExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnPreview As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TbxFromDate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    Friend WithEvents DataColumn18 As System.Data.DataColumn
    Friend WithEvents DataColumn19 As System.Data.DataColumn
    Friend WithEvents DataColumn20 As System.Data.DataColumn
    Friend WithEvents DataColumn21 As System.Data.DataColumn
    Friend WithEvents DataColumn22 As System.Data.DataColumn
    Friend WithEvents DataColumn23 As System.Data.DataColumn
    Friend WithEvents DataColumn24 As System.Data.DataColumn
    Friend WithEvents DataColumn25 As System.Data.DataColumn
    Friend WithEvents DataColumn26 As System.Data.DataColumn
    Friend WithEvents DataColumn27 As System.Data.DataColumn
    Friend WithEvents DataColumn28 As System.Data.DataColumn
    Friend WithEvents DataColumn29 As System.Data.DataColumn
    Friend WithEvents FtpConnection1 As EnterpriseDT.Net.Ftp.FTPConnection

End Class
