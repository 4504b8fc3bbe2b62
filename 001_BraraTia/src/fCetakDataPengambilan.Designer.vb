<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fCetakDataPengambilan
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
        Me.CrvDataAmbil = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.SuspendLayout()
        '
        'CrvDataAmbil
        '
        Me.CrvDataAmbil.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CrvDataAmbil.Location = New System.Drawing.Point(0, 0)
        Me.CrvDataAmbil.Name = "CrvDataAmbil"
        Me.CrvDataAmbil.Size = New System.Drawing.Size(784, 461)
        Me.CrvDataAmbil.TabIndex = 0
        '
        'fCetakDataPengambilan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 461)
        Me.Controls.Add(Me.CrvDataAmbil)
        Me.Name = "fCetakDataPengambilan"
        Me.Text = "Cetak Daftar Pengambilan"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CrvDataAmbil As CrystalDecisions.Windows.Forms.CrystalReportViewer
End Class
