<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
    Friend WithEvents txtsdir As System.Windows.Forms.TextBox
    Friend WithEvents btnsdir As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents txtpaddir As System.Windows.Forms.TextBox
    Friend WithEvents btnpaddir As System.Windows.Forms.Button
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents cmbpad As System.Windows.Forms.ComboBox
    Friend WithEvents btnpad As System.Windows.Forms.Button
    Friend WithEvents lblpading As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtsdir = New System.Windows.Forms.TextBox()
        Me.btnsdir = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.txtpaddir = New System.Windows.Forms.TextBox()
        Me.btnpaddir = New System.Windows.Forms.Button()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.cmbpad = New System.Windows.Forms.ComboBox()
        Me.btnpad = New System.Windows.Forms.Button()
        Me.lblpading = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtsdir
        '
        Me.txtsdir.Location = New System.Drawing.Point(12, 12)
        Me.txtsdir.Name = "txtsdir"
        Me.txtsdir.Size = New System.Drawing.Size(390, 20)
        Me.txtsdir.TabIndex = 0
        '
        'btnsdir
        '
        Me.btnsdir.Location = New System.Drawing.Point(408, 10)
        Me.btnsdir.Name = "btnsdir"
        Me.btnsdir.Size = New System.Drawing.Size(110, 23)
        Me.btnsdir.TabIndex = 1
        Me.btnsdir.Text = "List ROMs"
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(12, 39)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(506, 150)
        Me.ListView1.TabIndex = 2
        '
        'txtpaddir
        '
        Me.txtpaddir.Location = New System.Drawing.Point(12, 199)
        Me.txtpaddir.Name = "txtpaddir"
        Me.txtpaddir.Size = New System.Drawing.Size(390, 20)
        Me.txtpaddir.TabIndex = 3
        '
        'btnpaddir
        '
        Me.btnpaddir.Location = New System.Drawing.Point(408, 197)
        Me.btnpaddir.Name = "btnpaddir"
        Me.btnpaddir.Size = New System.Drawing.Size(110, 23)
        Me.btnpaddir.TabIndex = 4
        Me.btnpaddir.Text = "List Pad Files"
        '
        'ListView2
        '
        Me.ListView2.Location = New System.Drawing.Point(12, 226)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(506, 150)
        Me.ListView2.TabIndex = 5
        '
        'cmbpad
        '
        Me.cmbpad.Items.AddRange(New Object() {"pad32k", "pad64k"})
        Me.cmbpad.Location = New System.Drawing.Point(12, 386)
        Me.cmbpad.Name = "cmbpad"
        Me.cmbpad.Size = New System.Drawing.Size(150, 21)
        Me.cmbpad.TabIndex = 6
        '
        'btnpad
        '
        Me.btnpad.Location = New System.Drawing.Point(168, 385)
        Me.btnpad.Name = "btnpad"
        Me.btnpad.Size = New System.Drawing.Size(110, 23)
        Me.btnpad.TabIndex = 7
        Me.btnpad.Text = "Pad File"
        '
        'lblpading
        '
        Me.lblpading.AutoSize = True
        Me.lblpading.Location = New System.Drawing.Point(290, 390)
        Me.lblpading.Name = "lblpading"
        Me.lblpading.Text = "Padding..."
        Me.lblpading.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(530, 420)
        Me.Controls.Add(Me.txtsdir)
        Me.Controls.Add(Me.btnsdir)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.txtpaddir)
        Me.Controls.Add(Me.btnpaddir)
        Me.Controls.Add(Me.ListView2)
        Me.Controls.Add(Me.cmbpad)
        Me.Controls.Add(Me.btnpad)
        Me.Controls.Add(Me.lblpading)
        Me.Name = "Form1"
        Me.Text = "Cartridge Manipulator"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
