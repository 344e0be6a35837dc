<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rel8
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
        InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Led As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents BT_REL As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    Public WithEvents _Led_0 As System.Windows.Forms.Label
    Public WithEvents _Led_1 As System.Windows.Forms.Label
    Public WithEvents _Led_2 As System.Windows.Forms.Label
	Public WithEvents BT_RAZ As System.Windows.Forms.Button
    Public WithEvents _Led_3 As System.Windows.Forms.Label
    Public WithEvents _BT_REL_7 As System.Windows.Forms.Button
    Public WithEvents _BT_REL_6 As System.Windows.Forms.Button
    Public WithEvents _Led_4 As System.Windows.Forms.Label
    Public WithEvents _BT_REL_5 As System.Windows.Forms.Button
    Public WithEvents _BT_REL_4 As System.Windows.Forms.Button
    Public WithEvents _BT_REL_3 As System.Windows.Forms.Button
    Public WithEvents _Led_5 As System.Windows.Forms.Label
    Public WithEvents _BT_REL_2 As System.Windows.Forms.Button
    Public WithEvents _BT_REL_1 As System.Windows.Forms.Button
    Public WithEvents _Led_6 As System.Windows.Forms.Label
    Public WithEvents _BT_REL_0 As System.Windows.Forms.Button
    Public WithEvents _Led_7 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.BT_RAZ = New System.Windows.Forms.Button
        Me._BT_REL_7 = New System.Windows.Forms.Button
        Me._BT_REL_6 = New System.Windows.Forms.Button
        Me._BT_REL_5 = New System.Windows.Forms.Button
        Me._BT_REL_4 = New System.Windows.Forms.Button
        Me._BT_REL_3 = New System.Windows.Forms.Button
        Me._BT_REL_2 = New System.Windows.Forms.Button
        Me._BT_REL_1 = New System.Windows.Forms.Button
        Me._BT_REL_0 = New System.Windows.Forms.Button
        Me._Led_7 = New System.Windows.Forms.Label
        Me._Led_6 = New System.Windows.Forms.Label
        Me._Led_5 = New System.Windows.Forms.Label
        Me._Led_4 = New System.Windows.Forms.Label
        Me._Led_3 = New System.Windows.Forms.Label
        Me._Led_2 = New System.Windows.Forms.Label
        Me._Led_1 = New System.Windows.Forms.Label
        Me._Led_0 = New System.Windows.Forms.Label
        Me.BT_REL = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.Led = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.BT_REL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Led, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BT_RAZ
        '
        Me.BT_RAZ.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BT_RAZ.Cursor = System.Windows.Forms.Cursors.Default
        Me.BT_RAZ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BT_RAZ.Location = New System.Drawing.Point(352, 120)
        Me.BT_RAZ.Name = "BT_RAZ"
        Me.BT_RAZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BT_RAZ.Size = New System.Drawing.Size(89, 33)
        Me.BT_RAZ.TabIndex = 8
        Me.BT_RAZ.Text = "Remise à zéro"
        '
        '_BT_REL_7
        '
        Me._BT_REL_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._BT_REL_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._BT_REL_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BT_REL.SetIndex(Me._BT_REL_7, CType(7, Short))
        Me._BT_REL_7.Location = New System.Drawing.Point(64, 64)
        Me._BT_REL_7.Name = "_BT_REL_7"
        Me._BT_REL_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._BT_REL_7.Size = New System.Drawing.Size(33, 33)
        Me._BT_REL_7.TabIndex = 7
        Me._BT_REL_7.Text = "Rel8"
        '
        '_BT_REL_6
        '
        Me._BT_REL_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._BT_REL_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._BT_REL_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BT_REL.SetIndex(Me._BT_REL_6, CType(6, Short))
        Me._BT_REL_6.Location = New System.Drawing.Point(112, 64)
        Me._BT_REL_6.Name = "_BT_REL_6"
        Me._BT_REL_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._BT_REL_6.Size = New System.Drawing.Size(33, 33)
        Me._BT_REL_6.TabIndex = 6
        Me._BT_REL_6.Text = "Rel7"
        '
        '_BT_REL_5
        '
        Me._BT_REL_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._BT_REL_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._BT_REL_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BT_REL.SetIndex(Me._BT_REL_5, CType(5, Short))
        Me._BT_REL_5.Location = New System.Drawing.Point(160, 64)
        Me._BT_REL_5.Name = "_BT_REL_5"
        Me._BT_REL_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._BT_REL_5.Size = New System.Drawing.Size(33, 33)
        Me._BT_REL_5.TabIndex = 5
        Me._BT_REL_5.Text = "Rel6"
        '
        '_BT_REL_4
        '
        Me._BT_REL_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._BT_REL_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._BT_REL_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BT_REL.SetIndex(Me._BT_REL_4, CType(4, Short))
        Me._BT_REL_4.Location = New System.Drawing.Point(208, 64)
        Me._BT_REL_4.Name = "_BT_REL_4"
        Me._BT_REL_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._BT_REL_4.Size = New System.Drawing.Size(33, 33)
        Me._BT_REL_4.TabIndex = 4
        Me._BT_REL_4.Text = "Rel5"
        '
        '_BT_REL_3
        '
        Me._BT_REL_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._BT_REL_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._BT_REL_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BT_REL.SetIndex(Me._BT_REL_3, CType(3, Short))
        Me._BT_REL_3.Location = New System.Drawing.Point(256, 64)
        Me._BT_REL_3.Name = "_BT_REL_3"
        Me._BT_REL_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._BT_REL_3.Size = New System.Drawing.Size(33, 33)
        Me._BT_REL_3.TabIndex = 3
        Me._BT_REL_3.Text = "Rel4"
        '
        '_BT_REL_2
        '
        Me._BT_REL_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._BT_REL_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._BT_REL_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BT_REL.SetIndex(Me._BT_REL_2, CType(2, Short))
        Me._BT_REL_2.Location = New System.Drawing.Point(304, 64)
        Me._BT_REL_2.Name = "_BT_REL_2"
        Me._BT_REL_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._BT_REL_2.Size = New System.Drawing.Size(33, 33)
        Me._BT_REL_2.TabIndex = 2
        Me._BT_REL_2.Text = "Rel3"
        '
        '_BT_REL_1
        '
        Me._BT_REL_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._BT_REL_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._BT_REL_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BT_REL.SetIndex(Me._BT_REL_1, CType(1, Short))
        Me._BT_REL_1.Location = New System.Drawing.Point(352, 64)
        Me._BT_REL_1.Name = "_BT_REL_1"
        Me._BT_REL_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._BT_REL_1.Size = New System.Drawing.Size(33, 33)
        Me._BT_REL_1.TabIndex = 1
        Me._BT_REL_1.Text = "Rel2"
        '
        '_BT_REL_0
        '
        Me._BT_REL_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._BT_REL_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._BT_REL_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BT_REL.SetIndex(Me._BT_REL_0, CType(0, Short))
        Me._BT_REL_0.Location = New System.Drawing.Point(400, 64)
        Me._BT_REL_0.Name = "_BT_REL_0"
        Me._BT_REL_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._BT_REL_0.Size = New System.Drawing.Size(33, 33)
        Me._BT_REL_0.TabIndex = 0
        Me._BT_REL_0.Text = "Rel1"
        '
        '_Led_7
        '
        Me._Led_7.BackColor = System.Drawing.Color.Red
        Me._Led_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Led_7.ForeColor = System.Drawing.Color.Black
        Me.Led.SetIndex(Me._Led_7, CType(7, Short))
        Me._Led_7.Location = New System.Drawing.Point(72, 40)
        Me._Led_7.Name = "_Led_7"
        Me._Led_7.Size = New System.Drawing.Size(17, 17)
        Me._Led_7.TabIndex = 9
        '
        '_Led_6
        '
        Me._Led_6.BackColor = System.Drawing.Color.Red
        Me._Led_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Led_6.ForeColor = System.Drawing.Color.Black
        Me.Led.SetIndex(Me._Led_6, CType(6, Short))
        Me._Led_6.Location = New System.Drawing.Point(120, 40)
        Me._Led_6.Name = "_Led_6"
        Me._Led_6.Size = New System.Drawing.Size(17, 17)
        Me._Led_6.TabIndex = 10
        '
        '_Led_5
        '
        Me._Led_5.BackColor = System.Drawing.Color.Red
        Me._Led_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Led_5.ForeColor = System.Drawing.Color.Black
        Me.Led.SetIndex(Me._Led_5, CType(5, Short))
        Me._Led_5.Location = New System.Drawing.Point(168, 40)
        Me._Led_5.Name = "_Led_5"
        Me._Led_5.Size = New System.Drawing.Size(17, 17)
        Me._Led_5.TabIndex = 11
        '
        '_Led_4
        '
        Me._Led_4.BackColor = System.Drawing.Color.Red
        Me._Led_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Led_4.ForeColor = System.Drawing.Color.Black
        Me.Led.SetIndex(Me._Led_4, CType(4, Short))
        Me._Led_4.Location = New System.Drawing.Point(216, 40)
        Me._Led_4.Name = "_Led_4"
        Me._Led_4.Size = New System.Drawing.Size(17, 17)
        Me._Led_4.TabIndex = 12
        '
        '_Led_3
        '
        Me._Led_3.BackColor = System.Drawing.Color.Red
        Me._Led_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Led_3.ForeColor = System.Drawing.Color.Black
        Me.Led.SetIndex(Me._Led_3, CType(3, Short))
        Me._Led_3.Location = New System.Drawing.Point(264, 40)
        Me._Led_3.Name = "_Led_3"
        Me._Led_3.Size = New System.Drawing.Size(17, 17)
        Me._Led_3.TabIndex = 13
        '
        '_Led_2
        '
        Me._Led_2.BackColor = System.Drawing.Color.Red
        Me._Led_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Led_2.ForeColor = System.Drawing.Color.Black
        Me.Led.SetIndex(Me._Led_2, CType(2, Short))
        Me._Led_2.Location = New System.Drawing.Point(312, 40)
        Me._Led_2.Name = "_Led_2"
        Me._Led_2.Size = New System.Drawing.Size(17, 17)
        Me._Led_2.TabIndex = 14
        '
        '_Led_1
        '
        Me._Led_1.BackColor = System.Drawing.Color.Red
        Me._Led_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Led_1.ForeColor = System.Drawing.Color.Black
        Me.Led.SetIndex(Me._Led_1, CType(1, Short))
        Me._Led_1.Location = New System.Drawing.Point(360, 40)
        Me._Led_1.Name = "_Led_1"
        Me._Led_1.Size = New System.Drawing.Size(17, 17)
        Me._Led_1.TabIndex = 15
        '
        '_Led_0
        '
        Me._Led_0.BackColor = System.Drawing.Color.Red
        Me._Led_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._Led_0.ForeColor = System.Drawing.Color.Black
        Me.Led.SetIndex(Me._Led_0, CType(0, Short))
        Me._Led_0.Location = New System.Drawing.Point(408, 40)
        Me._Led_0.Name = "_Led_0"
        Me._Led_0.Size = New System.Drawing.Size(17, 17)
        Me._Led_0.TabIndex = 16
        '
        'Rel8
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(512, 173)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.BT_RAZ, Me._BT_REL_7, Me._BT_REL_6, Me._BT_REL_5, Me._BT_REL_4, Me._BT_REL_3, Me._BT_REL_2, Me._BT_REL_1, Me._BT_REL_0, Me._Led_7, Me._Led_6, Me._Led_5, Me._Led_4, Me._Led_3, Me._Led_2, Me._Led_1, Me._Led_0})
        Me.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "Rel8"
        Me.Text = "Carte 8 relais"
        CType(Me.BT_REL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Led, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
