Namespace Grid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IUltraGrid
    Inherits Infragistics.Win.UltraWinGrid.UltraGrid

    'UserControl overrides dispose to clean up the component list.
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
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TaoMoi = New System.Windows.Forms.ToolStripMenuItem
        Me.Luu = New System.Windows.Forms.ToolStripMenuItem
        Me.Xoa = New System.Windows.Forms.ToolStripMenuItem
        Me.LamTuoi = New System.Windows.Forms.ToolStripMenuItem
        Me.printer = New System.Windows.Forms.ToolStripMenuItem
        Me.Thoat = New System.Windows.Forms.ToolStripMenuItem
        Me.saveXmlFile = New System.Windows.Forms.ToolStripMenuItem
        Me.NhapNhanh = New System.Windows.Forms.ToolStripMenuItem
        Me.NhapTungDong = New System.Windows.Forms.ToolStripMenuItem
        Me.UltraGridPrintDocument1 = New Infragistics.Win.UltraWinGrid.UltraGridPrintDocument(Me.components)
        Me.UltraPrintPreviewDialog1 = New Infragistics.Win.Printing.UltraPrintPreviewDialog(Me.components)
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TaoMoi, Me.Luu, Me.Xoa, Me.LamTuoi, Me.printer, Me.Thoat, Me.saveXmlFile, Me.NhapNhanh, Me.NhapTungDong})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(153, 202)
        '
        'TaoMoi
        '
        Me.TaoMoi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TaoMoi.Name = "TaoMoi"
        Me.TaoMoi.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.TaoMoi.ShowShortcutKeys = False
        Me.TaoMoi.Size = New System.Drawing.Size(152, 22)
        Me.TaoMoi.Text = "Tạo mới"
        Me.TaoMoi.ToolTipText = "Ctrl + Shift + N"
        '
        'Luu
        '
        Me.Luu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Luu.Name = "Luu"
        Me.Luu.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.Luu.ShowShortcutKeys = False
        Me.Luu.Size = New System.Drawing.Size(152, 22)
        Me.Luu.Text = "Lưu"
        Me.Luu.ToolTipText = "Ctrl + Shift + S"
        '
        'Xoa
        '
        Me.Xoa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Xoa.Name = "Xoa"
        Me.Xoa.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.Xoa.ShowShortcutKeys = False
        Me.Xoa.Size = New System.Drawing.Size(152, 22)
        Me.Xoa.Text = "Xóa"
        Me.Xoa.ToolTipText = "Ctrl + Shift + D"
        '
        'LamTuoi
        '
        Me.LamTuoi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LamTuoi.Name = "LamTuoi"
        Me.LamTuoi.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.LamTuoi.ShowShortcutKeys = False
        Me.LamTuoi.Size = New System.Drawing.Size(152, 22)
        Me.LamTuoi.Text = "Làm tươi"
        Me.LamTuoi.ToolTipText = "Ctrl + Shift + R"
        '
        'printer
        '
        Me.printer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.printer.Name = "printer"
        Me.printer.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.printer.ShowShortcutKeys = False
        Me.printer.Size = New System.Drawing.Size(152, 22)
        Me.printer.Text = "In"
        Me.printer.ToolTipText = "Ctrl + Shift + P"
        '
        'Thoat
        '
        Me.Thoat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Thoat.Name = "Thoat"
        Me.Thoat.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.Thoat.ShowShortcutKeys = False
        Me.Thoat.Size = New System.Drawing.Size(152, 22)
        Me.Thoat.Text = "Thoát"
        Me.Thoat.ToolTipText = "Ctrl + Shift + Q"
        '
        'saveXmlFile
        '
        Me.saveXmlFile.Name = "saveXmlFile"
        Me.saveXmlFile.Size = New System.Drawing.Size(152, 22)
        Me.saveXmlFile.Text = "Save Xml file"
        '
        'NhapNhanh
        '
        Me.NhapNhanh.Name = "NhapNhanh"
        Me.NhapNhanh.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.NhapNhanh.ShowShortcutKeys = False
        Me.NhapNhanh.Size = New System.Drawing.Size(152, 22)
        Me.NhapNhanh.Text = "Nhập nhanh"
        '
        'NhapTungDong
        '
        Me.NhapTungDong.Name = "NhapTungDong"
        Me.NhapTungDong.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.NhapTungDong.ShowShortcutKeys = False
        Me.NhapTungDong.Size = New System.Drawing.Size(152, 22)
        Me.NhapTungDong.Text = "Nhập từng dòng"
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
        'UltraButton1
        '
        Me.UltraButton1.Location = New System.Drawing.Point(0, 0)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(75, 23)
        Me.UltraButton1.TabIndex = 0
        Me.UltraButton1.Text = "UltraButton1"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.AddExtension = False
        Me.SaveFileDialog1.Filter = "Xml files (*.xml)|*.xml|All files (*.*)|*.*"
        '
        'IUltraGrid
        '
        Me.TaoMoi.Image = My.Resources.Resources.add_16
        Me.Luu.Image = My.Resources.Resources.save_48
        Me.Xoa.Image = My.Resources.Resources.delete_48
        Me.LamTuoi.Image = My.Resources.Resources.refresh_16
        Me.printer.Image = My.Resources.Resources.printer_48
        Me.Thoat.Image = My.Resources.Resources.exit_32
        Me.NhapNhanh.Image = My.Resources.Resources.nhapnhanh
        Me.NhapTungDong.Image = My.Resources.Resources.tungdong
        Me.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnUpdate
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TaoMoi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Luu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Xoa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LamTuoi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Thoat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents printer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UltraGridPrintDocument1 As Infragistics.Win.UltraWinGrid.UltraGridPrintDocument
    Friend WithEvents UltraPrintPreviewDialog1 As Infragistics.Win.Printing.UltraPrintPreviewDialog
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents saveXmlFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents NhapNhanh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NhapTungDong As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
