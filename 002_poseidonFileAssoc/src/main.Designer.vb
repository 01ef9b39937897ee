<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main))
        Me.btn_about = New System.Windows.Forms.Button()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.sqm = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_validate = New System.Windows.Forms.Button()
        Me.btn_assoc_all = New System.Windows.Forms.Button()
        Me.sqf = New System.Windows.Forms.CheckBox()
        Me.sqs = New System.Windows.Forms.CheckBox()
        Me.ext = New System.Windows.Forms.CheckBox()
        Me.cfg = New System.Windows.Forms.CheckBox()
        Me.cpp = New System.Windows.Forms.CheckBox()
        Me.hpp = New System.Windows.Forms.CheckBox()
        Me.h = New System.Windows.Forms.CheckBox()
        Me.xml = New System.Windows.Forms.CheckBox()
        Me.rpt = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'btn_about
        '
        Me.btn_about.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_about.Location = New System.Drawing.Point(12, 192)
        Me.btn_about.Name = "btn_about"
        Me.btn_about.Size = New System.Drawing.Size(117, 23)
        Me.btn_about.TabIndex = 0
        Me.btn_about.Text = "About"
        Me.btn_about.UseVisualStyleBackColor = True
        '
        'btn_cancel
        '
        Me.btn_cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_cancel.Location = New System.Drawing.Point(12, 221)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(117, 23)
        Me.btn_cancel.TabIndex = 1
        Me.btn_cancel.Text = "Cancel"
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'sqm
        '
        Me.sqm.AutoSize = True
        Me.sqm.Checked = True
        Me.sqm.CheckState = System.Windows.Forms.CheckState.Checked
        Me.sqm.Location = New System.Drawing.Point(12, 48)
        Me.sqm.Name = "sqm"
        Me.sqm.Size = New System.Drawing.Size(50, 17)
        Me.sqm.TabIndex = 2
        Me.sqm.Text = ".sqm"
        Me.sqm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sqm.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(2, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "File type to associate"
        '
        'btn_validate
        '
        Me.btn_validate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_validate.Location = New System.Drawing.Point(12, 163)
        Me.btn_validate.Name = "btn_validate"
        Me.btn_validate.Size = New System.Drawing.Size(117, 23)
        Me.btn_validate.TabIndex = 4
        Me.btn_validate.Text = "Validate"
        Me.btn_validate.UseVisualStyleBackColor = True
        '
        'btn_assoc_all
        '
        Me.btn_assoc_all.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_assoc_all.Location = New System.Drawing.Point(12, 19)
        Me.btn_assoc_all.Name = "btn_assoc_all"
        Me.btn_assoc_all.Size = New System.Drawing.Size(117, 23)
        Me.btn_assoc_all.TabIndex = 5
        Me.btn_assoc_all.Text = "Select All"
        Me.btn_assoc_all.UseVisualStyleBackColor = True
        '
        'sqf
        '
        Me.sqf.AutoSize = True
        Me.sqf.Checked = True
        Me.sqf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.sqf.Location = New System.Drawing.Point(12, 71)
        Me.sqf.Name = "sqf"
        Me.sqf.Size = New System.Drawing.Size(50, 17)
        Me.sqf.TabIndex = 6
        Me.sqf.Text = ".sqf"
        Me.sqf.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sqf.UseVisualStyleBackColor = True
        '
        'sqs
        '
        Me.sqs.AutoSize = True
        Me.sqs.Checked = True
        Me.sqs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.sqs.Location = New System.Drawing.Point(12, 94)
        Me.sqs.Name = "sqs"
        Me.sqs.Size = New System.Drawing.Size(50, 17)
        Me.sqs.TabIndex = 7
        Me.sqs.Text = ".sqs"
        Me.sqs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.sqs.UseVisualStyleBackColor = True
        '
        'ext
        '
        Me.ext.AutoSize = True
        Me.ext.Checked = True
        Me.ext.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ext.Location = New System.Drawing.Point(12, 117)
        Me.ext.Name = "ext"
        Me.ext.Size = New System.Drawing.Size(50, 17)
        Me.ext.TabIndex = 8
        Me.ext.Text = ".ext"
        Me.ext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ext.UseVisualStyleBackColor = True
        '
        'cfg
        '
        Me.cfg.AutoSize = True
        Me.cfg.Checked = True
        Me.cfg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cfg.Location = New System.Drawing.Point(12, 140)
        Me.cfg.Name = "cfg"
        Me.cfg.Size = New System.Drawing.Size(50, 17)
        Me.cfg.TabIndex = 9
        Me.cfg.Text = ".cfg"
        Me.cfg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cfg.UseVisualStyleBackColor = True
        '
        'cpp
        '
        Me.cpp.AutoSize = True
        Me.cpp.Checked = True
        Me.cpp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cpp.Location = New System.Drawing.Point(78, 48)
        Me.cpp.Name = "cpp"
        Me.cpp.Size = New System.Drawing.Size(50, 17)
        Me.cpp.TabIndex = 10
        Me.cpp.Text = ".cpp"
        Me.cpp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cpp.UseVisualStyleBackColor = True
        '
        'hpp
        '
        Me.hpp.AutoSize = True
        Me.hpp.Checked = True
        Me.hpp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.hpp.Location = New System.Drawing.Point(78, 71)
        Me.hpp.Name = "hpp"
        Me.hpp.Size = New System.Drawing.Size(50, 17)
        Me.hpp.TabIndex = 11
        Me.hpp.Text = ".hpp"
        Me.hpp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.hpp.UseVisualStyleBackColor = True
        '
        'h
        '
        Me.h.AutoSize = True
        Me.h.Checked = True
        Me.h.CheckState = System.Windows.Forms.CheckState.Checked
        Me.h.Location = New System.Drawing.Point(79, 94)
        Me.h.Name = "h"
        Me.h.Size = New System.Drawing.Size(38, 17)
        Me.h.TabIndex = 12
        Me.h.Text = ".h"
        Me.h.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.h.UseVisualStyleBackColor = True
        '
        'xml
        '
        Me.xml.AutoSize = True
        Me.xml.Location = New System.Drawing.Point(78, 117)
        Me.xml.Name = "xml"
        Me.xml.Size = New System.Drawing.Size(50, 17)
        Me.xml.TabIndex = 13
        Me.xml.Text = ".xml"
        Me.xml.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.xml.UseVisualStyleBackColor = True
        '
        'rpt
        '
        Me.rpt.AutoSize = True
        Me.rpt.Checked = True
        Me.rpt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rpt.Location = New System.Drawing.Point(78, 140)
        Me.rpt.Name = "rpt"
        Me.rpt.Size = New System.Drawing.Size(50, 17)
        Me.rpt.TabIndex = 14
        Me.rpt.Text = ".rpt"
        Me.rpt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rpt.UseVisualStyleBackColor = True
        '
        'main
        '
        Me.AcceptButton = Me.btn_validate
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CancelButton = Me.btn_cancel
        Me.ClientSize = New System.Drawing.Size(140, 253)
        Me.Controls.Add(Me.rpt)
        Me.Controls.Add(Me.xml)
        Me.Controls.Add(Me.h)
        Me.Controls.Add(Me.hpp)
        Me.Controls.Add(Me.cpp)
        Me.Controls.Add(Me.cfg)
        Me.Controls.Add(Me.ext)
        Me.Controls.Add(Me.sqs)
        Me.Controls.Add(Me.sqf)
        Me.Controls.Add(Me.btn_assoc_all)
        Me.Controls.Add(Me.btn_validate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.sqm)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_about)
        Me.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "main"
        Me.Text = "File assoc"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_about As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents sqm As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_validate As System.Windows.Forms.Button
    Friend WithEvents btn_assoc_all As System.Windows.Forms.Button
    Friend WithEvents sqf As System.Windows.Forms.CheckBox
    Friend WithEvents sqs As System.Windows.Forms.CheckBox
    Friend WithEvents ext As System.Windows.Forms.CheckBox
    Friend WithEvents cfg As System.Windows.Forms.CheckBox
    Friend WithEvents cpp As System.Windows.Forms.CheckBox
    Friend WithEvents hpp As System.Windows.Forms.CheckBox
    Friend WithEvents h As System.Windows.Forms.CheckBox
    Friend WithEvents xml As System.Windows.Forms.CheckBox
    Friend WithEvents rpt As System.Windows.Forms.CheckBox

End Class
