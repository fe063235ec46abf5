<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.tsMain = New System.Windows.Forms.ToolStrip
        Me.tsbRetrieve = New System.Windows.Forms.ToolStripButton
        Me.tsbRandom = New System.Windows.Forms.ToolStripButton
        Me.dgvServices = New System.Windows.Forms.DataGridView
        Me.ServiceTypeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsLookups = New System.Windows.Forms.BindingSource(Me.components)
        Me.LookupsData = New MatchByException.LookupsData
        Me.CustomerBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SubLocationBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContainerSizeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.WeightClassBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsGrid = New System.Windows.Forms.BindingSource(Me.components)
        Me.ServiceTypeTableAdapter = New MatchByException.LookupsDataTableAdapters.ServiceTypeTableAdapter
        Me.CustomerTableAdapter = New MatchByException.LookupsDataTableAdapters.CustomerTableAdapter
        Me.SubLocationTableAdapter = New MatchByException.LookupsDataTableAdapters.SubLocationTableAdapter
        Me.ContainerSizeTableAdapter = New MatchByException.LookupsDataTableAdapters.ContainerSizeTableAdapter
        Me.WeightClassTableAdapter = New MatchByException.LookupsDataTableAdapters.WeightClassTableAdapter
        Me.ssStatus = New System.Windows.Forms.StatusStrip
        Me.tsslStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.timRetrieve = New System.Windows.Forms.Timer(Me.components)
        Me.ServiceTypeID = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.CustomerID = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DeliverySubLocationID = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.ContainerSizeID = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.WeightClassID = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.RateAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ServiceDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        '
        'bsLookups
        '
        Me.bsLookups.DataSource = Me.LookupsData
        Me.bsLookups.Position = 0
        Me.tsMain.SuspendLayout()
        CType(Me.dgvServices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ServiceTypeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsLookups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookupsData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomerBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SubLocationBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContainerSizeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WeightClassBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ssStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsMain
        '
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbRetrieve, Me.tsbRandom})
        Me.tsMain.Location = New System.Drawing.Point(0, 0)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.Size = New System.Drawing.Size(615, 25)
        Me.tsMain.TabIndex = 0
        Me.tsMain.Text = "ToolStrip1"
        '
        'tsbRetrieve
        '
        Me.tsbRetrieve.Image = CType(resources.GetObject("tsbRetrieve.Image"), System.Drawing.Image)
        Me.tsbRetrieve.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRetrieve.Name = "tsbRetrieve"
        Me.tsbRetrieve.Size = New System.Drawing.Size(152, 22)
        Me.tsbRetrieve.Text = "Retrieve CustomerService"
        '
        'tsbRandom
        '
        Me.tsbRandom.Image = CType(resources.GetObject("tsbRandom.Image"), System.Drawing.Image)
        Me.tsbRandom.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRandom.Name = "tsbRandom"
        Me.tsbRandom.Size = New System.Drawing.Size(102, 22)
        Me.tsbRandom.Text = "Invoke Random"
        '
        'dgvServices
        '
        Me.dgvServices.AutoGenerateColumns = False
        Me.dgvServices.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvServices.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvServices.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ServiceTypeID, Me.CustomerID, Me.DeliverySubLocationID, Me.ContainerSizeID, Me.WeightClassID, Me.RateAmount, Me.ServiceDate})
        Me.dgvServices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvServices.Location = New System.Drawing.Point(0, 25)
        Me.dgvServices.MultiSelect = False
        Me.dgvServices.Name = "dgvServices"
        Me.dgvServices.Size = New System.Drawing.Size(615, 343)
        Me.dgvServices.TabIndex = 1
        '
        'ServiceTypeBindingSource
        '
        Me.ServiceTypeBindingSource.DataMember = "ServiceType"
        Me.ServiceTypeBindingSource.DataSource = Me.bsLookups
        '
        'LookupsData
        '
        Me.LookupsData.DataSetName = "LookupsData"
        Me.LookupsData.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'CustomerBindingSource
        '
        Me.CustomerBindingSource.DataMember = "Customer"
        Me.CustomerBindingSource.DataSource = Me.bsLookups
        '
        'SubLocationBindingSource
        '
        Me.SubLocationBindingSource.DataMember = "SubLocation"
        Me.SubLocationBindingSource.DataSource = Me.bsLookups
        '
        'ContainerSizeBindingSource
        '
        Me.ContainerSizeBindingSource.DataMember = "ContainerSize"
        Me.ContainerSizeBindingSource.DataSource = Me.bsLookups
        '
        'WeightClassBindingSource
        '
        Me.WeightClassBindingSource.DataMember = "WeightClass"
        Me.WeightClassBindingSource.DataSource = Me.bsLookups
        '
        'ServiceTypeTableAdapter
        '
        Me.ServiceTypeTableAdapter.ClearBeforeFill = True
        '
        'CustomerTableAdapter
        '
        Me.CustomerTableAdapter.ClearBeforeFill = True
        '
        'SubLocationTableAdapter
        '
        Me.SubLocationTableAdapter.ClearBeforeFill = True
        '
        'ContainerSizeTableAdapter
        '
        Me.ContainerSizeTableAdapter.ClearBeforeFill = True
        '
        'WeightClassTableAdapter
        '
        Me.WeightClassTableAdapter.ClearBeforeFill = True
        '
        'ssStatus
        '
        Me.ssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslStatus})
        Me.ssStatus.Location = New System.Drawing.Point(0, 368)
        Me.ssStatus.Name = "ssStatus"
        Me.ssStatus.Size = New System.Drawing.Size(615, 22)
        Me.ssStatus.TabIndex = 2
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tsslStatus
        '
        Me.tsslStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsslStatus.Name = "tsslStatus"
        Me.tsslStatus.Size = New System.Drawing.Size(600, 17)
        Me.tsslStatus.Spring = True
        Me.tsslStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'timRetrieve
        '
        Me.timRetrieve.Interval = 300
        '
        'ServiceTypeID
        '
        Me.ServiceTypeID.DataPropertyName = "ServiceTypeID"
        Me.ServiceTypeID.DataSource = Me.ServiceTypeBindingSource
        Me.ServiceTypeID.DisplayMember = "ServiceTypeDesc"
        Me.ServiceTypeID.HeaderText = "Service"
        Me.ServiceTypeID.Name = "ServiceTypeID"
        Me.ServiceTypeID.ValueMember = "ServiceTypeID"
        '
        'CustomerID
        '
        Me.CustomerID.DataPropertyName = "CustomerID"
        Me.CustomerID.DataSource = Me.CustomerBindingSource
        Me.CustomerID.DisplayMember = "CustomerName"
        Me.CustomerID.HeaderText = "Customer"
        Me.CustomerID.Name = "CustomerID"
        Me.CustomerID.ValueMember = "CustomerID"
        '
        'DeliverySubLocationID
        '
        Me.DeliverySubLocationID.DataPropertyName = "DeliverySubLocationID"
        Me.DeliverySubLocationID.DataSource = Me.SubLocationBindingSource
        Me.DeliverySubLocationID.DisplayMember = "SubLocationDesc"
        Me.DeliverySubLocationID.HeaderText = "Delivery Loc"
        Me.DeliverySubLocationID.Name = "DeliverySubLocationID"
        Me.DeliverySubLocationID.ValueMember = "SubLocationID"
        '
        'ContainerSizeID
        '
        Me.ContainerSizeID.DataPropertyName = "ContainerSizeID"
        Me.ContainerSizeID.DataSource = Me.ContainerSizeBindingSource
        Me.ContainerSizeID.DisplayMember = "ContinerSizeDesc"
        Me.ContainerSizeID.HeaderText = "Container"
        Me.ContainerSizeID.Name = "ContainerSizeID"
        Me.ContainerSizeID.ValueMember = "ContainerSizeID"
        '
        'WeightClassID
        '
        Me.WeightClassID.DataPropertyName = "WeightClassID"
        Me.WeightClassID.DataSource = Me.WeightClassBindingSource
        Me.WeightClassID.DisplayMember = "WeightClassDesc"
        Me.WeightClassID.HeaderText = "Weight"
        Me.WeightClassID.Name = "WeightClassID"
        Me.WeightClassID.ValueMember = "WeightClassID"
        '
        'RateAmount
        '
        Me.RateAmount.DataPropertyName = "RateAmount"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Format = "C2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.RateAmount.DefaultCellStyle = DataGridViewCellStyle2
        Me.RateAmount.HeaderText = "Rate"
        Me.RateAmount.Name = "RateAmount"
        Me.RateAmount.ReadOnly = True
        '
        'ServiceDate
        '
        Me.ServiceDate.DataPropertyName = "ServiceDate"
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        Me.ServiceDate.DefaultCellStyle = DataGridViewCellStyle1
        Me.ServiceDate.HeaderText = "ServiceDate"
        Me.ServiceDate.Name = "ServiceDate"
        Me.ServiceDate.ReadOnly = True
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(615, 390)
        Me.Controls.Add(Me.dgvServices)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsMain)
        Me.Name = "MainForm"
        Me.Text = "Matching by Exception Test App"
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        CType(Me.dgvServices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ServiceTypeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsLookups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookupsData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomerBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SubLocationBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContainerSizeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WeightClassBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ServiceTypeBindingSource.Sort = "ServiceTypeDesc"
        Me.CustomerBindingSource.Sort = "CustomerName"
        Me.SubLocationBindingSource.Sort = "SubLocationDesc"
        Me.ContainerSizeBindingSource.Sort = "ContainerSizeID"
        Me.WeightClassBindingSource.Sort = "WeightClassID"
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbRetrieve As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvServices As System.Windows.Forms.DataGridView
    Friend WithEvents bsLookups As System.Windows.Forms.BindingSource
    Friend WithEvents LookupsData As MatchByException.LookupsData
    Friend WithEvents ServiceTypeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ServiceTypeTableAdapter As MatchByException.LookupsDataTableAdapters.ServiceTypeTableAdapter
    Friend WithEvents CustomerBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CustomerTableAdapter As MatchByException.LookupsDataTableAdapters.CustomerTableAdapter
    Friend WithEvents SubLocationBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SubLocationTableAdapter As MatchByException.LookupsDataTableAdapters.SubLocationTableAdapter
    Friend WithEvents ContainerSizeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ContainerSizeTableAdapter As MatchByException.LookupsDataTableAdapters.ContainerSizeTableAdapter
    Friend WithEvents WeightClassBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents WeightClassTableAdapter As MatchByException.LookupsDataTableAdapters.WeightClassTableAdapter
    Friend WithEvents ssStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents timRetrieve As System.Windows.Forms.Timer
    Friend WithEvents bsGrid As System.Windows.Forms.BindingSource
    Friend WithEvents tsbRandom As System.Windows.Forms.ToolStripButton
    Friend WithEvents ServiceTypeID As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents CustomerID As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DeliverySubLocationID As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ContainerSizeID As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents WeightClassID As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents RateAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ServiceDate As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
