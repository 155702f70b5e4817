<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChooseProviders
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
        Me.pnlProviders = New System.Windows.Forms.Panel()
        Me.lvwProviders = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = DirectCast(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = DirectCast(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblProvidersHeader = New System.Windows.Forms.Label()
        Me.pnlCommands = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnDone = New System.Windows.Forms.Button()
        Me.pnlBorder = New System.Windows.Forms.Panel()
        Me.btnReverse = New System.Windows.Forms.Button()
        Me.btnAllOff = New System.Windows.Forms.Button()
        Me.btnAllOn = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlProviders.SuspendLayout()
        Me.pnlCommands.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlProviders
        '
        Me.pnlProviders.Controls.Add(Me.lvwProviders)
        Me.pnlProviders.Controls.Add(Me.lblProvidersHeader)
        Me.pnlProviders.Location = New System.Drawing.Point(4, 4)
        Me.pnlProviders.Name = "pnlProviders"
        Me.pnlProviders.Size = New System.Drawing.Size(297, 202)
        Me.pnlProviders.TabIndex = 11
        '
        'lvwProviders
        '
        Me.lvwProviders.CheckBoxes = True
        Me.lvwProviders.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvwProviders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwProviders.FullRowSelect = True
        Me.lvwProviders.GridLines = True
        Me.lvwProviders.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwProviders.HideSelection = False
        Me.lvwProviders.Location = New System.Drawing.Point(0, 20)
        Me.lvwProviders.Name = "lvwProviders"
        Me.lvwProviders.Size = New System.Drawing.Size(297, 182)
        Me.lvwProviders.TabIndex = 43
        Me.lvwProviders.UseCompatibleStateImageBehavior = False
        Me.lvwProviders.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 22
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Provider"
        Me.ColumnHeader2.Width = 250
        '
        'lblProvidersHeader
        '
        Me.lblProvidersHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.lblProvidersHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblProvidersHeader.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProvidersHeader.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblProvidersHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblProvidersHeader.Name = "lblProvidersHeader"
        Me.lblProvidersHeader.Size = New System.Drawing.Size(297, 20)
        Me.lblProvidersHeader.TabIndex = 42
        Me.lblProvidersHeader.Text = "Available Sites"
        Me.lblProvidersHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlCommands
        '
        Me.pnlCommands.Controls.Add(Me.btnReverse)
        Me.pnlCommands.Controls.Add(Me.btnAllOff)
        Me.pnlCommands.Controls.Add(Me.btnAllOn)
        Me.pnlCommands.Controls.Add(Me.Label1)
        Me.pnlCommands.Controls.Add(Me.Panel2)
        Me.pnlCommands.Controls.Add(Me.pnlBorder)
        Me.pnlCommands.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlCommands.Location = New System.Drawing.Point(0, 210)
        Me.pnlCommands.Name = "pnlCommands"
        Me.pnlCommands.Size = New System.Drawing.Size(306, 33)
        Me.pnlCommands.TabIndex = 12
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnDone)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(219, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(87, 32)
        Me.Panel2.TabIndex = 3
        '
        'btnDone
        '
        Me.btnDone.Location = New System.Drawing.Point(6, 4)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(72, 24)
        Me.btnDone.TabIndex = 0
        Me.btnDone.Text = "Close"
        Me.btnDone.UseVisualStyleBackColor = True
        '
        'pnlBorder
        '
        Me.pnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBorder.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Size = New System.Drawing.Size(306, 1)
        Me.pnlBorder.TabIndex = 2
        '
        'btnReverse
        '
        Me.btnReverse.Location = New System.Drawing.Point(125, 6)
        Me.btnReverse.Name = "btnReverse"
        Me.btnReverse.Size = New System.Drawing.Size(36, 23)
        Me.btnReverse.TabIndex = 7
        Me.btnReverse.Text = "Rev"
        Me.btnReverse.UseVisualStyleBackColor = True
        '
        'btnAllOff
        '
        Me.btnAllOff.Location = New System.Drawing.Point(83, 6)
        Me.btnAllOff.Name = "btnAllOff"
        Me.btnAllOff.Size = New System.Drawing.Size(36, 23)
        Me.btnAllOff.TabIndex = 6
        Me.btnAllOff.Text = "Off"
        Me.btnAllOff.UseVisualStyleBackColor = True
        '
        'btnAllOn
        '
        Me.btnAllOn.Location = New System.Drawing.Point(41, 6)
        Me.btnAllOn.Name = "btnAllOn"
        Me.btnAllOn.Size = New System.Drawing.Size(36, 23)
        Me.btnAllOn.TabIndex = 5
        Me.btnAllOn.Text = "On"
        Me.btnAllOn.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 15)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "All:"
        '
        'frmChooseProviders
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightYellow
        Me.ClientSize = New System.Drawing.Size(306, 243)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlCommands)
        Me.Controls.Add(Me.pnlProviders)
        Me.MinimumSize = New System.Drawing.Size(200, 200)
        Me.Name = "frmChooseProviders"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Choose Sites"
        Me.pnlProviders.ResumeLayout(False)
        Me.pnlCommands.ResumeLayout(False)
        Me.pnlCommands.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlProviders As System.Windows.Forms.Panel
    Friend WithEvents lvwProviders As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblProvidersHeader As System.Windows.Forms.Label
    Friend WithEvents pnlCommands As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnDone As System.Windows.Forms.Button
    Friend WithEvents pnlBorder As System.Windows.Forms.Panel
    Friend WithEvents btnReverse As System.Windows.Forms.Button
    Friend WithEvents btnAllOff As System.Windows.Forms.Button
    Friend WithEvents btnAllOn As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
