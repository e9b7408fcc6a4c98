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
        Me.FindText = New System.Windows.Forms.TextBox
        Me.HelpGrid = New System.Windows.Forms.DataGridView
        CType(Me.HelpGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FindText
        '
        Me.FindText.BackColor = System.Drawing.Color.AliceBlue
        Me.FindText.Dock = System.Windows.Forms.DockStyle.Top
        Me.FindText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FindText.Location = New System.Drawing.Point(0, 0)
        Me.FindText.Name = "FindText"
        Me.FindText.Size = New System.Drawing.Size(484, 22)
        Me.FindText.TabIndex = 0
        '
        'HelpGrid
        '
        Me.HelpGrid.AllowUserToAddRows = False
        Me.HelpGrid.AllowUserToDeleteRows = False
        Me.HelpGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.HelpGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HelpGrid.Location = New System.Drawing.Point(0, 22)
        Me.HelpGrid.MultiSelect = False
        Me.HelpGrid.Name = "HelpGrid"
        Me.HelpGrid.ReadOnly = True
        Me.HelpGrid.RowHeadersVisible = False
        Me.HelpGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.HelpGrid.Size = New System.Drawing.Size(484, 339)
        Me.HelpGrid.TabIndex = 1
        '
        'FindWind
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 361)
        Me.Controls.Add(Me.HelpGrid)
        Me.Controls.Add(Me.FindText)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FindWind"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.HelpGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FindText As System.Windows.Forms.TextBox
    Friend WithEvents HelpGrid As System.Windows.Forms.DataGridView

End Class
