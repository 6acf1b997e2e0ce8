<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FindWind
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
        Me.FindStr = New System.Windows.Forms.TextBox
        Me.GridFind = New System.Windows.Forms.DataGridView
        CType(Me.GridFind, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FindStr
        '
        Me.FindStr.BackColor = System.Drawing.SystemColors.Info
        Me.FindStr.Dock = System.Windows.Forms.DockStyle.Top
        Me.FindStr.Location = New System.Drawing.Point(0, 0)
        Me.FindStr.Name = "FindStr"
        Me.FindStr.Size = New System.Drawing.Size(484, 20)
        Me.FindStr.TabIndex = 0
        '
        'GridFind
        '
        Me.GridFind.AllowUserToAddRows = False
        Me.GridFind.AllowUserToDeleteRows = False
        Me.GridFind.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridFind.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFind.Location = New System.Drawing.Point(0, 20)
        Me.GridFind.MultiSelect = False
        Me.GridFind.Name = "GridFind"
        Me.GridFind.ReadOnly = True
        Me.GridFind.RowHeadersVisible = False
        Me.GridFind.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridFind.Size = New System.Drawing.Size(484, 341)
        Me.GridFind.TabIndex = 1
        '
        'FindWind
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(484, 361)
        Me.Controls.Add(Me.GridFind)
        Me.Controls.Add(Me.FindStr)
        Me.KeyPreview = True
        Me.Name = "FindWind"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Find"
        CType(Me.GridFind, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FindStr As System.Windows.Forms.TextBox
    Friend WithEvents GridFind As System.Windows.Forms.DataGridView
End Class
