<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNew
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNew))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbEngine = New System.Windows.Forms.ComboBox()
        Me.cmbModel = New System.Windows.Forms.ComboBox()
        Me.cmbBrand = New System.Windows.Forms.ComboBox()
        Me.lblEngine = New System.Windows.Forms.Label()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.lblBrand = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.txtSample1 = New System.Windows.Forms.TextBox()
        Me.lblSample1 = New System.Windows.Forms.Label()
        Me.lblHardware = New System.Windows.Forms.Label()
        Me.txtHardware = New System.Windows.Forms.TextBox()
        Me.lblSample2 = New System.Windows.Forms.Label()
        Me.txtSample2 = New System.Windows.Forms.TextBox()
        Me.lblUpgrade = New System.Windows.Forms.Label()
        Me.txtUpgrade = New System.Windows.Forms.TextBox()
        Me.lblSoftware = New System.Windows.Forms.Label()
        Me.txtSoftware = New System.Windows.Forms.TextBox()
        Me.lblElement = New System.Windows.Forms.Label()
        Me.txtElement = New System.Windows.Forms.TextBox()
        Me.lblComments = New System.Windows.Forms.Label()
        Me.txtComments = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnLoadFiles = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GroupBox1.Controls.Add(Me.cmbEngine)
        Me.GroupBox1.Controls.Add(Me.cmbModel)
        Me.GroupBox1.Controls.Add(Me.cmbBrand)
        Me.GroupBox1.Controls.Add(Me.lblEngine)
        Me.GroupBox1.Controls.Add(Me.lblModel)
        Me.GroupBox1.Controls.Add(Me.lblBrand)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox1.Location = New System.Drawing.Point(36, 13)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(636, 86)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search Details"
        '
        'cmbEngine
        '
        Me.cmbEngine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEngine.FormattingEnabled = True
        Me.cmbEngine.Location = New System.Drawing.Point(468, 48)
        Me.cmbEngine.Name = "cmbEngine"
        Me.cmbEngine.Size = New System.Drawing.Size(121, 24)
        Me.cmbEngine.TabIndex = 5
        '
        'cmbModel
        '
        Me.cmbModel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModel.FormattingEnabled = True
        Me.cmbModel.Location = New System.Drawing.Point(271, 47)
        Me.cmbModel.Name = "cmbModel"
        Me.cmbModel.Size = New System.Drawing.Size(121, 24)
        Me.cmbModel.TabIndex = 4
        '
        'cmbBrand
        '
        Me.cmbBrand.FormattingEnabled = True
        Me.cmbBrand.Items.AddRange(New Object() {"-----Select Brand-----"})
        Me.cmbBrand.Location = New System.Drawing.Point(81, 47)
        Me.cmbBrand.Name = "cmbBrand"
        Me.cmbBrand.Size = New System.Drawing.Size(121, 24)
        Me.cmbBrand.TabIndex = 3
        '
        'lblEngine
        '
        Me.lblEngine.AutoSize = True
        Me.lblEngine.Location = New System.Drawing.Point(410, 54)
        Me.lblEngine.Name = "lblEngine"
        Me.lblEngine.Size = New System.Drawing.Size(56, 17)
        Me.lblEngine.TabIndex = 2
        Me.lblEngine.Text = "Engine:"
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.Location = New System.Drawing.Point(219, 51)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(50, 17)
        Me.lblModel.TabIndex = 1
        Me.lblModel.Text = "Model:"
        '
        'lblBrand
        '
        Me.lblBrand.AutoSize = True
        Me.lblBrand.Location = New System.Drawing.Point(29, 50)
        Me.lblBrand.Name = "lblBrand"
        Me.lblBrand.Size = New System.Drawing.Size(50, 17)
        Me.lblBrand.TabIndex = 0
        Me.lblBrand.Text = "Brand:"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'txtSample1
        '
        Me.txtSample1.Location = New System.Drawing.Point(117, 138)
        Me.txtSample1.Name = "txtSample1"
        Me.txtSample1.Size = New System.Drawing.Size(100, 23)
        Me.txtSample1.TabIndex = 2
        '
        'lblSample1
        '
        Me.lblSample1.AutoSize = True
        Me.lblSample1.Location = New System.Drawing.Point(48, 144)
        Me.lblSample1.Name = "lblSample1"
        Me.lblSample1.Size = New System.Drawing.Size(67, 17)
        Me.lblSample1.TabIndex = 6
        Me.lblSample1.Text = "Sample1:"
        '
        'lblHardware
        '
        Me.lblHardware.AutoSize = True
        Me.lblHardware.Location = New System.Drawing.Point(232, 144)
        Me.lblHardware.Name = "lblHardware"
        Me.lblHardware.Size = New System.Drawing.Size(73, 17)
        Me.lblHardware.TabIndex = 7
        Me.lblHardware.Text = "Hardware:"
        '
        'txtHardware
        '
        Me.txtHardware.Location = New System.Drawing.Point(307, 138)
        Me.txtHardware.Name = "txtHardware"
        Me.txtHardware.Size = New System.Drawing.Size(100, 23)
        Me.txtHardware.TabIndex = 8
        '
        'lblSample2
        '
        Me.lblSample2.AutoSize = True
        Me.lblSample2.Location = New System.Drawing.Point(48, 192)
        Me.lblSample2.Name = "lblSample2"
        Me.lblSample2.Size = New System.Drawing.Size(67, 17)
        Me.lblSample2.TabIndex = 9
        Me.lblSample2.Text = "Sample2:"
        '
        'txtSample2
        '
        Me.txtSample2.Location = New System.Drawing.Point(117, 189)
        Me.txtSample2.Name = "txtSample2"
        Me.txtSample2.Size = New System.Drawing.Size(100, 23)
        Me.txtSample2.TabIndex = 10
        '
        'lblUpgrade
        '
        Me.lblUpgrade.AutoSize = True
        Me.lblUpgrade.Location = New System.Drawing.Point(238, 195)
        Me.lblUpgrade.Name = "lblUpgrade"
        Me.lblUpgrade.Size = New System.Drawing.Size(67, 17)
        Me.lblUpgrade.TabIndex = 11
        Me.lblUpgrade.Text = "Upgrade:"
        '
        'txtUpgrade
        '
        Me.txtUpgrade.Location = New System.Drawing.Point(307, 189)
        Me.txtUpgrade.Name = "txtUpgrade"
        Me.txtUpgrade.Size = New System.Drawing.Size(100, 23)
        Me.txtUpgrade.TabIndex = 12
        '
        'lblSoftware
        '
        Me.lblSoftware.AutoSize = True
        Me.lblSoftware.Location = New System.Drawing.Point(48, 241)
        Me.lblSoftware.Name = "lblSoftware"
        Me.lblSoftware.Size = New System.Drawing.Size(67, 17)
        Me.lblSoftware.TabIndex = 13
        Me.lblSoftware.Text = "Software:"
        '
        'txtSoftware
        '
        Me.txtSoftware.Location = New System.Drawing.Point(117, 238)
        Me.txtSoftware.Name = "txtSoftware"
        Me.txtSoftware.Size = New System.Drawing.Size(100, 23)
        Me.txtSoftware.TabIndex = 14
        '
        'lblElement
        '
        Me.lblElement.AutoSize = True
        Me.lblElement.Location = New System.Drawing.Point(238, 244)
        Me.lblElement.Name = "lblElement"
        Me.lblElement.Size = New System.Drawing.Size(63, 17)
        Me.lblElement.TabIndex = 15
        Me.lblElement.Text = "Element:"
        '
        'txtElement
        '
        Me.txtElement.Location = New System.Drawing.Point(307, 238)
        Me.txtElement.Name = "txtElement"
        Me.txtElement.Size = New System.Drawing.Size(100, 23)
        Me.txtElement.TabIndex = 16
        '
        'lblComments
        '
        Me.lblComments.AutoSize = True
        Me.lblComments.Location = New System.Drawing.Point(429, 138)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Size = New System.Drawing.Size(78, 17)
        Me.lblComments.TabIndex = 17
        Me.lblComments.Text = "Comments:"
        '
        'txtComments
        '
        Me.txtComments.Location = New System.Drawing.Point(513, 138)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.Size = New System.Drawing.Size(159, 123)
        Me.txtComments.TabIndex = 18
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.SlateGray
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(714, 329)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(148, 41)
        Me.btnSave.TabIndex = 70
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.SlateGray
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnExit.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(714, 376)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(148, 41)
        Me.btnExit.TabIndex = 71
        Me.btnExit.Text = "Exit"
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnLoadFiles
        '
        Me.btnLoadFiles.BackColor = System.Drawing.Color.SlateGray
        Me.btnLoadFiles.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLoadFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnLoadFiles.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnLoadFiles.Location = New System.Drawing.Point(714, 282)
        Me.btnLoadFiles.Name = "btnLoadFiles"
        Me.btnLoadFiles.Size = New System.Drawing.Size(148, 41)
        Me.btnLoadFiles.TabIndex = 72
        Me.btnLoadFiles.Text = "Load Files"
        Me.btnLoadFiles.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnLoadFiles.UseVisualStyleBackColor = False
        '
        'frmNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ClientSize = New System.Drawing.Size(866, 421)
        Me.Controls.Add(Me.btnLoadFiles)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.txtComments)
        Me.Controls.Add(Me.lblComments)
        Me.Controls.Add(Me.txtElement)
        Me.Controls.Add(Me.lblElement)
        Me.Controls.Add(Me.txtSoftware)
        Me.Controls.Add(Me.lblSoftware)
        Me.Controls.Add(Me.txtUpgrade)
        Me.Controls.Add(Me.lblUpgrade)
        Me.Controls.Add(Me.txtSample2)
        Me.Controls.Add(Me.lblSample2)
        Me.Controls.Add(Me.txtHardware)
        Me.Controls.Add(Me.lblHardware)
        Me.Controls.Add(Me.lblSample1)
        Me.Controls.Add(Me.txtSample1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.Window
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmNew"
        Me.Text = "New Details"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents cmbEngine As ComboBox
    Friend WithEvents cmbModel As ComboBox
    Friend WithEvents cmbBrand As ComboBox
    Friend WithEvents lblEngine As Label
    Friend WithEvents lblModel As Label
    Friend WithEvents lblBrand As Label
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents txtSample1 As TextBox
    Friend WithEvents lblSample1 As Label
    Friend WithEvents lblHardware As Label
    Friend WithEvents txtHardware As TextBox
    Friend WithEvents lblSample2 As Label
    Friend WithEvents txtSample2 As TextBox
    Friend WithEvents lblUpgrade As Label
    Friend WithEvents txtUpgrade As TextBox
    Friend WithEvents lblSoftware As Label
    Friend WithEvents txtSoftware As TextBox
    Friend WithEvents lblElement As Label
    Friend WithEvents txtElement As TextBox
    Friend WithEvents lblComments As Label
    Friend WithEvents txtComments As TextBox
    Friend WithEvents btnSave As Button
    Friend WithEvents btnExit As Button
    Friend WithEvents btnLoadFiles As Button
End Class
