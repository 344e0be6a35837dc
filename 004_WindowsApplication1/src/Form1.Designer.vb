<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.TBA = New System.Windows.Forms.TrackBar
        Me.TBB = New System.Windows.Forms.TrackBar
        Me.Label2 = New System.Windows.Forms.Label
        Me.LBA = New System.Windows.Forms.Label
        Me.LBB = New System.Windows.Forms.Label
        CType(Me.TBA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(220, 457)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 24)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Sortie A"
        '
        'TBA
        '
        Me.TBA.BackColor = System.Drawing.Color.LightCyan
        Me.TBA.Location = New System.Drawing.Point(247, 111)
        Me.TBA.Maximum = 255
        Me.TBA.Name = "TBA"
        Me.TBA.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TBA.Size = New System.Drawing.Size(45, 333)
        Me.TBA.TabIndex = 4
        Me.TBA.TickFrequency = 10
        '
        'TBB
        '
        Me.TBB.BackColor = System.Drawing.Color.LightCyan
        Me.TBB.Location = New System.Drawing.Point(70, 111)
        Me.TBB.Maximum = 255
        Me.TBB.Name = "TBB"
        Me.TBB.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TBB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBB.Size = New System.Drawing.Size(45, 333)
        Me.TBB.TabIndex = 5
        Me.TBB.TickFrequency = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(40, 457)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 24)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Sortie B"
        '
        'LBA
        '
        Me.LBA.AutoSize = True
        Me.LBA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBA.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBA.Location = New System.Drawing.Point(224, 57)
        Me.LBA.Name = "LBA"
        Me.LBA.Size = New System.Drawing.Size(119, 42)
        Me.LBA.TabIndex = 7
        Me.LBA.Text = "0.00 V"
        '
        'LBB
        '
        Me.LBB.AutoSize = True
        Me.LBB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBB.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBB.Location = New System.Drawing.Point(44, 57)
        Me.LBB.Name = "LBB"
        Me.LBB.Size = New System.Drawing.Size(119, 42)
        Me.LBB.TabIndex = 8
        Me.LBB.Text = "0.00 V"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.CadetBlue
        Me.ClientSize = New System.Drawing.Size(402, 504)
        Me.Controls.Add(Me.LBB)
        Me.Controls.Add(Me.LBA)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TBB)
        Me.Controls.Add(Me.TBA)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form1"
        Me.Text = "Double Référence de tension"
        CType(Me.TBA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TBA As System.Windows.Forms.TrackBar
    Friend WithEvents TBB As System.Windows.Forms.TrackBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LBA As System.Windows.Forms.Label
    Friend WithEvents LBB As System.Windows.Forms.Label

End Class
