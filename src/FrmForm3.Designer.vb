<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmForm3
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
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource2 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Me.dtIGMMasterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ds_form3 = New DranoRix.ds_form3()
        Me.dtCargoDetailsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.rptForm3 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.Ds_form31 = New DranoRix.ds_form3()
        Me.Ds_form32 = New DranoRix.ds_form3()
        CType(Me.dtIGMMasterBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ds_form3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtCargoDetailsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_form31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_form32, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtIGMMasterBindingSource
        '
        Me.dtIGMMasterBindingSource.DataMember = "dtIGMMaster"
        Me.dtIGMMasterBindingSource.DataSource = Me.ds_form3
        '
        'ds_form3
        '
        Me.ds_form3.DataSetName = "ds_form3"
        Me.ds_form3.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'dtCargoDetailsBindingSource
        '
        Me.dtCargoDetailsBindingSource.DataMember = "dtCargoDetails"
        Me.dtCargoDetailsBindingSource.DataSource = Me.ds_form3
        '
        'rptForm3
        '
        Me.rptForm3.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "DataSet1"
        ReportDataSource1.Value = Me.dtIGMMasterBindingSource
        ReportDataSource2.Name = "DataSet2"
        ReportDataSource2.Value = Me.dtCargoDetailsBindingSource
        Me.rptForm3.LocalReport.DataSources.Add(ReportDataSource1)
        Me.rptForm3.LocalReport.DataSources.Add(ReportDataSource2)
        Me.rptForm3.LocalReport.ReportEmbeddedResource = "DranoRix.form3.rdlc"
        Me.rptForm3.Location = New System.Drawing.Point(0, 0)
        Me.rptForm3.Name = "rptForm3"
        Me.rptForm3.PageCountMode = Microsoft.Reporting.WinForms.PageCountMode.Estimate
        Me.rptForm3.Size = New System.Drawing.Size(838, 424)
        Me.rptForm3.TabIndex = 0
        Me.rptForm3.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        '
        'Ds_form31
        '
        Me.Ds_form31.DataSetName = "ds_form3"
        Me.Ds_form31.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Ds_form32
        '
        Me.Ds_form32.DataSetName = "ds_form3"
        Me.Ds_form32.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'FrmForm3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(838, 424)
        Me.Controls.Add(Me.rptForm3)
        Me.Name = "FrmForm3"
        Me.Text = "Print Form"
        CType(Me.dtIGMMasterBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ds_form3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtCargoDetailsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_form31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_form32, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rptForm3 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents Ds_form31 As DranoRix.ds_form3
    Friend WithEvents Ds_form32 As DranoRix.ds_form3
    Friend WithEvents dtIGMMasterBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ds_form3 As DranoRix.ds_form3
    Friend WithEvents dtCargoDetailsBindingSource As System.Windows.Forms.BindingSource
End Class
