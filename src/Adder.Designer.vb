<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Adder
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.nup_will = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.nup_ref = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.nup_fort = New System.Windows.Forms.NumericUpDown
        Me.cb_randominit = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cb_randomhp = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.nup_listen = New System.Windows.Forms.NumericUpDown
        Me.nup_count = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.chk_PC = New System.Windows.Forms.CheckBox
        Me.nup_spot = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.nup_init = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.nup_ac = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.nup_hpmax = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.nup_HP = New System.Windows.Forms.NumericUpDown
        Me.txt_Name = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btn_Add = New System.Windows.Forms.Button
        Me.btn_Cancel = New System.Windows.Forms.Button
        Me.btn_Import = New System.Windows.Forms.Button
        Me.ofd_pcg = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1.SuspendLayout()
        CType(Me.nup_will, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nup_ref, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nup_fort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nup_listen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nup_count, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nup_spot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nup_init, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nup_ac, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nup_hpmax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nup_HP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.nup_will)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.nup_ref)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.nup_fort)
        Me.GroupBox1.Controls.Add(Me.cb_randominit)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.cb_randomhp)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.nup_listen)
        Me.GroupBox1.Controls.Add(Me.nup_count)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.chk_PC)
        Me.GroupBox1.Controls.Add(Me.nup_spot)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.nup_init)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.nup_ac)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.nup_hpmax)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.nup_HP)
        Me.GroupBox1.Controls.Add(Me.txt_Name)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(360, 248)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(200, 152)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 13)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "Willpower:"
        '
        'nup_will
        '
        Me.nup_will.Location = New System.Drawing.Point(200, 168)
        Me.nup_will.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nup_will.Name = "nup_will"
        Me.nup_will.Size = New System.Drawing.Size(56, 21)
        Me.nup_will.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(136, 152)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 13)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "Reflex:"
        '
        'nup_ref
        '
        Me.nup_ref.Location = New System.Drawing.Point(136, 168)
        Me.nup_ref.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nup_ref.Name = "nup_ref"
        Me.nup_ref.Size = New System.Drawing.Size(56, 21)
        Me.nup_ref.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(72, 152)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 13)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Fortitude:"
        '
        'nup_fort
        '
        Me.nup_fort.Location = New System.Drawing.Point(72, 168)
        Me.nup_fort.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nup_fort.Name = "nup_fort"
        Me.nup_fort.Size = New System.Drawing.Size(56, 21)
        Me.nup_fort.TabIndex = 5
        '
        'cb_randominit
        '
        Me.cb_randominit.AutoSize = True
        Me.cb_randominit.Location = New System.Drawing.Point(231, 128)
        Me.cb_randominit.Name = "cb_randominit"
        Me.cb_randominit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cb_randominit.Size = New System.Drawing.Size(123, 17)
        Me.cb_randominit.TabIndex = 10
        Me.cb_randominit.Text = "Randomise Initiative"
        Me.cb_randominit.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(72, 200)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Listen:"
        '
        'cb_randomhp
        '
        Me.cb_randomhp.Location = New System.Drawing.Point(250, 104)
        Me.cb_randomhp.Name = "cb_randomhp"
        Me.cb_randomhp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cb_randomhp.Size = New System.Drawing.Size(104, 16)
        Me.cb_randomhp.TabIndex = 9
        Me.cb_randomhp.Text = "Randomise HP"
        Me.cb_randomhp.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(272, 200)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 13)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Create multiple:"
        '
        'nup_listen
        '
        Me.nup_listen.Location = New System.Drawing.Point(72, 216)
        Me.nup_listen.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.nup_listen.Name = "nup_listen"
        Me.nup_listen.Size = New System.Drawing.Size(56, 21)
        Me.nup_listen.TabIndex = 20
        '
        'nup_count
        '
        Me.nup_count.Location = New System.Drawing.Point(296, 216)
        Me.nup_count.Name = "nup_count"
        Me.nup_count.Size = New System.Drawing.Size(56, 21)
        Me.nup_count.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 200)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Spot:"
        '
        'chk_PC
        '
        Me.chk_PC.Location = New System.Drawing.Point(249, 80)
        Me.chk_PC.Name = "chk_PC"
        Me.chk_PC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_PC.Size = New System.Drawing.Size(105, 16)
        Me.chk_PC.TabIndex = 8
        Me.chk_PC.Text = "Combatant is PC"
        Me.chk_PC.UseVisualStyleBackColor = True
        '
        'nup_spot
        '
        Me.nup_spot.Location = New System.Drawing.Point(8, 216)
        Me.nup_spot.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.nup_spot.Name = "nup_spot"
        Me.nup_spot.Size = New System.Drawing.Size(56, 21)
        Me.nup_spot.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Initiative:"
        '
        'nup_init
        '
        Me.nup_init.Location = New System.Drawing.Point(8, 128)
        Me.nup_init.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nup_init.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.nup_init.Name = "nup_init"
        Me.nup_init.Size = New System.Drawing.Size(56, 21)
        Me.nup_init.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "AC:"
        '
        'nup_ac
        '
        Me.nup_ac.Location = New System.Drawing.Point(8, 168)
        Me.nup_ac.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nup_ac.Name = "nup_ac"
        Me.nup_ac.Size = New System.Drawing.Size(56, 21)
        Me.nup_ac.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(80, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Max HP:"
        '
        'nup_hpmax
        '
        Me.nup_hpmax.Location = New System.Drawing.Point(72, 80)
        Me.nup_hpmax.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nup_hpmax.Name = "nup_hpmax"
        Me.nup_hpmax.Size = New System.Drawing.Size(56, 21)
        Me.nup_hpmax.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Location = New System.Drawing.Point(8, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "HP:"
        '
        'nup_HP
        '
        Me.nup_HP.Enabled = False
        Me.nup_HP.Location = New System.Drawing.Point(8, 80)
        Me.nup_HP.Name = "nup_HP"
        Me.nup_HP.Size = New System.Drawing.Size(56, 21)
        Me.nup_HP.TabIndex = 2
        '
        'txt_Name
        '
        Me.txt_Name.Location = New System.Drawing.Point(8, 32)
        Me.txt_Name.Name = "txt_Name"
        Me.txt_Name.Size = New System.Drawing.Size(344, 21)
        Me.txt_Name.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Name:"
        '
        'btn_Add
        '
        Me.btn_Add.Location = New System.Drawing.Point(184, 256)
        Me.btn_Add.Name = "btn_Add"
        Me.btn_Add.Size = New System.Drawing.Size(88, 24)
        Me.btn_Add.TabIndex = 11
        Me.btn_Add.Text = "Add"
        Me.btn_Add.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(280, 256)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(88, 24)
        Me.btn_Cancel.TabIndex = 12
        Me.btn_Cancel.Text = "Cancel"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'btn_Import
        '
        Me.btn_Import.Location = New System.Drawing.Point(8, 256)
        Me.btn_Import.Name = "btn_Import"
        Me.btn_Import.Size = New System.Drawing.Size(88, 24)
        Me.btn_Import.TabIndex = 12
        Me.btn_Import.Text = "Import"
        Me.btn_Import.UseVisualStyleBackColor = True
        '
        'ofd_pcg
        '
        Me.ofd_pcg.Filter = "PCG files (*.PCG)|*.pcg|All files (*.*)|*.*"
        '
        'Adder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(377, 289)
        Me.Controls.Add(Me.btn_Import)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Add)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Adder"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add combatant..."
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nup_will, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nup_ref, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nup_fort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nup_listen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nup_count, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nup_spot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nup_init, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nup_ac, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nup_hpmax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nup_HP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_Add As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nup_init As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nup_ac As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nup_hpmax As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nup_HP As System.Windows.Forms.NumericUpDown
    Friend WithEvents chk_PC As System.Windows.Forms.CheckBox
    Friend WithEvents txt_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents nup_count As System.Windows.Forms.NumericUpDown
    Friend WithEvents cb_randomhp As System.Windows.Forms.CheckBox
    Friend WithEvents cb_randominit As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents nup_listen As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nup_spot As System.Windows.Forms.NumericUpDown
    Friend WithEvents btn_Import As System.Windows.Forms.Button
    Friend WithEvents ofd_pcg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents nup_will As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents nup_ref As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents nup_fort As System.Windows.Forms.NumericUpDown
End Class
