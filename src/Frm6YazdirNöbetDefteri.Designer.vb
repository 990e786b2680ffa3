<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm6YazdirNöbetDefteri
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
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.BtnKapat = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtSayfaNo = New System.Windows.Forms.TextBox()
        Me.CBoxNbtÖgrt = New System.Windows.Forms.CheckBox()
        Me.CBoxHS = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnOK
        '
        Me.BtnOK.BackColor = System.Drawing.Color.White
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnOK.Location = New System.Drawing.Point(0, 144)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(276, 29)
        Me.BtnOK.TabIndex = 3
        Me.BtnOK.Text = "TAMAM"
        Me.BtnOK.UseVisualStyleBackColor = False
        '
        'BtnKapat
        '
        Me.BtnKapat.BackColor = System.Drawing.Color.White
        Me.BtnKapat.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnKapat.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnKapat.Location = New System.Drawing.Point(0, 173)
        Me.BtnKapat.Name = "BtnKapat"
        Me.BtnKapat.Size = New System.Drawing.Size(276, 29)
        Me.BtnKapat.TabIndex = 4
        Me.BtnKapat.Text = "İPTAL"
        Me.BtnKapat.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtSayfaNo)
        Me.GroupBox1.Controls.Add(Me.CBoxNbtÖgrt)
        Me.GroupBox1.Controls.Add(Me.CBoxHS)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(246, 129)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'TxtSayfaNo
        '
        Me.TxtSayfaNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TxtSayfaNo.Location = New System.Drawing.Point(162, 22)
        Me.TxtSayfaNo.Name = "TxtSayfaNo"
        Me.TxtSayfaNo.Size = New System.Drawing.Size(53, 20)
        Me.TxtSayfaNo.TabIndex = 0
        Me.TxtSayfaNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CBoxNbtÖgrt
        '
        Me.CBoxNbtÖgrt.AutoSize = True
        Me.CBoxNbtÖgrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CBoxNbtÖgrt.Location = New System.Drawing.Point(29, 82)
        Me.CBoxNbtÖgrt.Name = "CBoxNbtÖgrt"
        Me.CBoxNbtÖgrt.Size = New System.Drawing.Size(186, 17)
        Me.CBoxNbtÖgrt.TabIndex = 2
        Me.CBoxNbtÖgrt.Text = "Nöbetçi Öğretmenleri Göster"
        Me.CBoxNbtÖgrt.UseVisualStyleBackColor = True
        '
        'CBoxHS
        '
        Me.CBoxHS.AutoSize = True
        Me.CBoxHS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CBoxHS.Location = New System.Drawing.Point(29, 59)
        Me.CBoxHS.Name = "CBoxHS"
        Me.CBoxHS.Size = New System.Drawing.Size(165, 17)
        Me.CBoxHS.TabIndex = 1
        Me.CBoxHS.Text = "Hafta Sonlarını Yazdırma"
        Me.CBoxHS.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1.Location = New System.Drawing.Point(26, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Başlangıç Sayfa No : "
        '
        'Frm6YazdirNöbetDefteri
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MintCream
        Me.ClientSize = New System.Drawing.Size(276, 202)
        Me.ControlBox = False
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.BtnKapat)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Frm6YazdirNöbetDefteri"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NÖBET DEFTERİ YAZDIRMA SEÇENEKLERİ"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents BtnKapat As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtSayfaNo As System.Windows.Forms.TextBox
    Friend WithEvents CBoxNbtÖgrt As System.Windows.Forms.CheckBox
    Friend WithEvents CBoxHS As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
