<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmReportBordereauMensuel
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
        Dim ReportDataSource5 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource
        Dim ReportDataSource6 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmReportBordereauMensuel))
        Me.V_CALENDARBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EnrollPntDataSet = New StaffManager.EnrollPntDataSet
        Me.TblLogoBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer
        Me.V_CALENDARTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.V_CALENDARTableAdapter
        Me.TblLogoTableAdapter = New StaffManager.EnrollPntDataSetTableAdapters.TblLogoTableAdapter
        CType(Me.V_CALENDARBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblLogoBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'V_CALENDARBindingSource
        '
        Me.V_CALENDARBindingSource.DataMember = "V_CALENDAR"
        Me.V_CALENDARBindingSource.DataSource = Me.EnrollPntDataSet
        '
        'EnrollPntDataSet
        '
        Me.EnrollPntDataSet.DataSetName = "EnrollPntDataSet"
        Me.EnrollPntDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TblLogoBindingSource
        '
        Me.TblLogoBindingSource.DataMember = "TblLogo"
        Me.TblLogoBindingSource.DataSource = Me.EnrollPntDataSet
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource5.Name = "EnrollPntDataSet_V_CALENDAR"
        ReportDataSource5.Value = Me.V_CALENDARBindingSource
        ReportDataSource6.Name = "EnrollPntDataSet_TblLogo"
        ReportDataSource6.Value = Me.TblLogoBindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource5)
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource6)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "StaffManager.RptBordereauMensuel.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(840, 571)
        Me.ReportViewer1.TabIndex = 17
        '
        'V_CALENDARTableAdapter
        '
        Me.V_CALENDARTableAdapter.ClearBeforeFill = True
        '
        'TblLogoTableAdapter
        '
        Me.TblLogoTableAdapter.ClearBeforeFill = True
        '
        'FrmReportBordereauMensuel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(840, 571)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmReportBordereauMensuel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BORDEREAU MENSUEL DE PRÉSENCE"
        CType(Me.V_CALENDARBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnrollPntDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblLogoBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents V_CALENDARBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EnrollPntDataSet As StaffManager.EnrollPntDataSet
    Friend WithEvents V_CALENDARTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.V_CALENDARTableAdapter
    Friend WithEvents TblLogoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblLogoTableAdapter As StaffManager.EnrollPntDataSetTableAdapters.TblLogoTableAdapter
End Class
