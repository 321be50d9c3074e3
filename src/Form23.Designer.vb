Namespace Grid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form23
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
        Me.IUltraGrid1 = New Grid.IUltraGrid
        CType(Me.IUltraGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IUltraGrid1
        '
        Me.IUltraGrid1.Location = New System.Drawing.Point(22, 35)
        Me.IUltraGrid1.Name = "IUltraGrid1"
        Me.IUltraGrid1.Size = New System.Drawing.Size(638, 382)
        Me.IUltraGrid1.TabIndex = 0
        Me.IUltraGrid1.Text = "IUltraGrid1"
        Me.IUltraGrid1.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'Form23
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(695, 443)
        Me.Controls.Add(Me.IUltraGrid1)
        Me.Name = "Form23"
        Me.Text = "Form23"
        CType(Me.IUltraGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents IUltraGrid1 As Grid.IUltraGrid
End Class
End Namespace
