<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fCetakDataPelanggan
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
        Me.CrvDataPelanggan = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.SuspendLayout()
        '
        'CrvDataPelanggan
        '
        Me.CrvDataPelanggan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CrvDataPelanggan.Location = New System.Drawing.Point(0, 0)
        Me.CrvDataPelanggan.Name = "CrvDataPelanggan"
        Me.CrvDataPelanggan.Size = New System.Drawing.Size(784, 461)
        Me.CrvDataPelanggan.TabIndex = 0
        '
        'fCetakDataPelanggan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 461)
        Me.Controls.Add(Me.CrvDataPelanggan)
        Me.Name = "fCetakDataPelanggan"
        Me.Text = "Cetak Daftar Pelanggan"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CrvDataPelanggan As CrystalDecisions.Windows.Forms.CrystalReportViewer
End Class
