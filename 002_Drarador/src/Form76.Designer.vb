<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form76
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
        Dim ReportDataSource3 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Me.caltevikBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dspp = New Drarador.dspp()
        Me.hamzaphpBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dsph = New Drarador.dsph()
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.caltevikTableAdapter = New Drarador.dsppTableAdapters.caltevikTableAdapter()
        Me.hamzaphpTableAdapter = New Drarador.dsphTableAdapters.hamzaphpTableAdapter()
        Me.Process1 = New System.Diagnostics.Process()
        Me.hamzaqrBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Dsqr = New Drarador.dsqr()
        Me.Drarador_phqrTableAdapter = New Drarador.dsqrTableAdapters.drarador_phqrTableAdapter()
        Me.drarador_phqrBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.caltevikBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dspp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hamzaphpBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hamzaqrBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dsqr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.drarador_phqrBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'caltevikBindingSource
        '
        Me.caltevikBindingSource.DataMember = "caltevik"
        Me.caltevikBindingSource.DataSource = Me.dspp
        '
        'dspp
        '
        Me.dspp.DataSetName = "dspp"
        Me.dspp.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'hamzaphpBindingSource
        '
        Me.hamzaphpBindingSource.DataMember = "hamzaphp"
        Me.hamzaphpBindingSource.DataSource = Me.dsph
        '
        'dsph
        '
        Me.dsph.DataSetName = "dsph"
        Me.dsph.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ReportDataSource1.Name = "dspp_caltevik"
        ReportDataSource1.Value = Me.caltevikBindingSource
        ReportDataSource2.Name = "dsph_hamzaphp"
        ReportDataSource2.Value = Me.hamzaphpBindingSource
        ReportDataSource3.Name = "drarador_qr"
        ReportDataSource3.Value = Me.drarador_phqrBindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource2)
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource3)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "Drarador.Report233.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.ServerReport.BearerToken = Nothing
        Me.ReportViewer1.Size = New System.Drawing.Size(824, 564)
        Me.ReportViewer1.TabIndex = 0
        '
        'caltevikTableAdapter
        '
        Me.caltevikTableAdapter.ClearBeforeFill = True
        '
        'hamzaphpTableAdapter
        '
        Me.hamzaphpTableAdapter.ClearBeforeFill = True
        '
        'Process1
        '
        Me.Process1.StartInfo.Domain = ""
        Me.Process1.StartInfo.LoadUserProfile = False
        Me.Process1.StartInfo.Password = Nothing
        Me.Process1.StartInfo.StandardErrorEncoding = Nothing
        Me.Process1.StartInfo.StandardOutputEncoding = Nothing
        Me.Process1.StartInfo.UserName = ""
        Me.Process1.SynchronizingObject = Me
        '
        'hamzaqrBindingSource
        '
        Me.hamzaqrBindingSource.DataMember = "drarador_phqr"
        Me.hamzaqrBindingSource.DataSource = Me.Dsqr
        '
        'Dsqr
        '
        Me.Dsqr.DataSetName = "dsqr"
        Me.Dsqr.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Drarador_phqrTableAdapter
        '
        Me.Drarador_phqrTableAdapter.ClearBeforeFill = True
        '
        'drarador_phqrBindingSource
        '
        Me.drarador_phqrBindingSource.DataMember = "drarador_phqr"
        Me.drarador_phqrBindingSource.DataSource = Me.Dsqr
        '
        'Form76
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(824, 564)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Name = "Form76"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form76"
        CType(Me.caltevikBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dspp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hamzaphpBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsph, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hamzaqrBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dsqr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.drarador_phqrBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents caltevikBindingSource As BindingSource
    Friend WithEvents dspp As dspp
    Friend WithEvents caltevikTableAdapter As dsppTableAdapters.caltevikTableAdapter
    Friend WithEvents hamzaphpBindingSource As BindingSource
    Friend WithEvents dsph As dsph
    Friend WithEvents hamzaphpTableAdapter As dsphTableAdapters.hamzaphpTableAdapter
    Friend WithEvents Process1 As Process
    Friend WithEvents hamzaqrBindingSource As BindingSource
    Friend WithEvents Dsqr As dsqr
    Friend WithEvents Drarador_phqrTableAdapter As dsqrTableAdapters.drarador_phqrTableAdapter
    Friend WithEvents drarador_phqrBindingSource As BindingSource
End Class
