Namespace intoradio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInformacio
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInformacio))
        Me.lv_info = New System.Windows.Forms.ListView()
        Me.ch_tulajdonsag = New System.Windows.Forms.ColumnHeader()
        Me.ch_ertek = New System.Windows.Forms.ColumnHeader()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lv_info
        '
        Me.lv_info.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ch_tulajdonsag, Me.ch_ertek})
        Me.lv_info.FullRowSelect = True
        Me.lv_info.GridLines = True
        Me.lv_info.Location = New System.Drawing.Point(12, 12)
        Me.lv_info.Name = "lv_info"
        Me.lv_info.Size = New System.Drawing.Size(348, 210)
        Me.lv_info.TabIndex = 0
        Me.lv_info.UseCompatibleStateImageBehavior = False
        Me.lv_info.View = System.Windows.Forms.View.Details
        '
        'ch_tulajdonsag
        '
        Me.ch_tulajdonsag.Text = "Tulajdonság"
        Me.ch_tulajdonsag.Width = 110
        '
        'ch_ertek
        '
        Me.ch_ertek.Text = "Érték"
        Me.ch_ertek.Width = 230
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(285, 230)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 30)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Bezárás"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmInformacio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(372, 272)
        Me.Controls.Add(Me.lv_info)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInformacio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fájl-információ"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lv_info As System.Windows.Forms.ListView
    Friend WithEvents ch_tulajdonsag As System.Windows.Forms.ColumnHeader
    Friend WithEvents ch_ertek As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
End Namespace
