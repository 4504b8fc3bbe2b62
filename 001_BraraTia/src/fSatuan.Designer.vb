<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fSatuan
    Inherits BraraTia.fKategori

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.Text = "Nama Satuan"
        '
        'fSatuan
        '
        Me.Name = "fSatuan"
        Me.Text = "Data Satuan"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
