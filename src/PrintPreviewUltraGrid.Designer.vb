Namespace Grid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintPreviewUltraGrid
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
        Me.UltraPrintPreviewControl1 = New Infragistics.Win.Printing.UltraPrintPreviewControl()
        Me.UltraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.UltraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        CType(Me.UltraPrintPreviewControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraPrintPreviewControl1
        '
        Me.UltraPrintPreviewControl1.BackColorInternal = System.Drawing.SystemColors.ControlDark
        Me.UltraPrintPreviewControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraPrintPreviewControl1.Document = Me.UltraGridPrintDocument1
        Me.UltraPrintPreviewControl1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.UltraPrintPreviewControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraPrintPreviewControl1.Name = "UltraPrintPreviewControl1"
        Me.UltraPrintPreviewControl1.Size = New System.Drawing.Size(726, 455)
        Me.UltraPrintPreviewControl1.TabIndex = 0
        '
        'UltraGridPrintDocument1
        '
        Me.UltraGridPrintDocument1.DocumentName = "test"
        '
        'UltraPrintPreviewDialog1
        '
        Me.UltraPrintPreviewDialog1.Document = Me.UltraGridPrintDocument1
        Me.UltraPrintPreviewDialog1.Name = "UltraPrintPreviewDialog1"
        '
        'PrintPreviewUltraGrid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(726, 455)
        Me.Controls.Add(Me.UltraPrintPreviewControl1)
        Me.Name = "PrintPreviewUltraGrid"
        Me.Text = "In"
        CType(Me.UltraPrintPreviewControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraPrintPreviewControl1 As Infragistics.Win.Printing.UltraPrintPreviewControl
    Friend WithEvents UltraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Friend WithEvents UltraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
End Class
End Namespace
