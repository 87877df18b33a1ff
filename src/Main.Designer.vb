<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.btn_Add = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btn_Save = New System.Windows.Forms.Button
        Me.btn_AddEvent = New System.Windows.Forms.Button
        Me.btn_Remove = New System.Windows.Forms.Button
        Me.btn_Restore = New System.Windows.Forms.Button
        Me.btn_Heal = New System.Windows.Forms.Button
        Me.lst_Combatants = New System.Windows.Forms.ListView
        Me.col_name = New System.Windows.Forms.ColumnHeader
        Me.col_init = New System.Windows.Forms.ColumnHeader
        Me.col_hp = New System.Windows.Forms.ColumnHeader
        Me.col_maxhp = New System.Windows.Forms.ColumnHeader
        Me.col_AC = New System.Windows.Forms.ColumnHeader
        Me.col_fort = New System.Windows.Forms.ColumnHeader
        Me.col_ref = New System.Windows.Forms.ColumnHeader
        Me.col_will = New System.Windows.Forms.ColumnHeader
        Me.col_duration = New System.Windows.Forms.ColumnHeader
        Me.btn_Next = New System.Windows.Forms.Button
        Me.btn_ChangeInit = New System.Windows.Forms.Button
        Me.btn_Start = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.lbl_Round = New System.Windows.Forms.Label
        Me.btn_Kill = New System.Windows.Forms.Button
        Me.strike = New System.Windows.Forms.Label
        Me.btn_Damage = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.nostrike = New System.Windows.Forms.Label
        Me.btn_Res = New System.Windows.Forms.Button
        Me.ofd = New System.Windows.Forms.OpenFileDialog
        Me.sfd = New System.Windows.Forms.SaveFileDialog
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btn_ImportPCG = New System.Windows.Forms.Button
        Me.btn_ImportPCs = New System.Windows.Forms.Button
        Me.btn_DoCheck = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cb_CheckType = New System.Windows.Forms.ComboBox
        Me.cb_DC = New System.Windows.Forms.ComboBox
        Me.lbl_Characters = New System.Windows.Forms.Label
        Me.lst_Characters = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.Bonuses = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ofd_pcg = New System.Windows.Forms.OpenFileDialog
        Me.btn_Import = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Add
        '
        Me.btn_Add.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Add.Location = New System.Drawing.Point(8, 16)
        Me.btn_Add.Name = "btn_Add"
        Me.btn_Add.Size = New System.Drawing.Size(80, 24)
        Me.btn_Add.TabIndex = 1
        Me.btn_Add.Text = "Add combatant"
        Me.btn_Add.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn_Import)
        Me.GroupBox1.Controls.Add(Me.btn_Save)
        Me.GroupBox1.Controls.Add(Me.btn_AddEvent)
        Me.GroupBox1.Controls.Add(Me.btn_Remove)
        Me.GroupBox1.Controls.Add(Me.btn_Restore)
        Me.GroupBox1.Controls.Add(Me.btn_Add)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(256, 72)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Options"
        '
        'btn_Save
        '
        Me.btn_Save.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Save.Location = New System.Drawing.Point(168, 16)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(80, 24)
        Me.btn_Save.TabIndex = 33
        Me.btn_Save.Text = "Save combat"
        Me.btn_Save.UseVisualStyleBackColor = True
        '
        'btn_AddEvent
        '
        Me.btn_AddEvent.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_AddEvent.Location = New System.Drawing.Point(88, 16)
        Me.btn_AddEvent.Name = "btn_AddEvent"
        Me.btn_AddEvent.Size = New System.Drawing.Size(80, 24)
        Me.btn_AddEvent.TabIndex = 1
        Me.btn_AddEvent.Text = "Add event"
        Me.btn_AddEvent.UseVisualStyleBackColor = True
        '
        'btn_Remove
        '
        Me.btn_Remove.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Remove.Location = New System.Drawing.Point(8, 40)
        Me.btn_Remove.Name = "btn_Remove"
        Me.btn_Remove.Size = New System.Drawing.Size(80, 24)
        Me.btn_Remove.TabIndex = 31
        Me.btn_Remove.Text = "Delete"
        Me.btn_Remove.UseVisualStyleBackColor = True
        '
        'btn_Restore
        '
        Me.btn_Restore.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Restore.Location = New System.Drawing.Point(168, 40)
        Me.btn_Restore.Name = "btn_Restore"
        Me.btn_Restore.Size = New System.Drawing.Size(80, 24)
        Me.btn_Restore.TabIndex = 32
        Me.btn_Restore.Text = "Load combat"
        Me.btn_Restore.UseVisualStyleBackColor = True
        '
        'btn_Heal
        '
        Me.btn_Heal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Heal.Location = New System.Drawing.Point(376, 80)
        Me.btn_Heal.Name = "btn_Heal"
        Me.btn_Heal.Size = New System.Drawing.Size(48, 24)
        Me.btn_Heal.TabIndex = 27
        Me.btn_Heal.Text = "Heal"
        Me.btn_Heal.UseVisualStyleBackColor = True
        Me.btn_Heal.Visible = False
        '
        'lst_Combatants
        '
        Me.lst_Combatants.AutoArrange = False
        Me.lst_Combatants.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_name, Me.col_init, Me.col_hp, Me.col_maxhp, Me.col_AC, Me.col_fort, Me.col_ref, Me.col_will, Me.col_duration})
        Me.lst_Combatants.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lst_Combatants.FullRowSelect = True
        Me.lst_Combatants.GridLines = True
        Me.lst_Combatants.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lst_Combatants.Location = New System.Drawing.Point(8, 104)
        Me.lst_Combatants.MultiSelect = False
        Me.lst_Combatants.Name = "lst_Combatants"
        Me.lst_Combatants.Size = New System.Drawing.Size(496, 256)
        Me.lst_Combatants.TabIndex = 3
        Me.lst_Combatants.UseCompatibleStateImageBehavior = False
        Me.lst_Combatants.View = System.Windows.Forms.View.Details
        '
        'col_name
        '
        Me.col_name.Text = "Name"
        Me.col_name.Width = 98
        '
        'col_init
        '
        Me.col_init.Text = "Initiative"
        Me.col_init.Width = 53
        '
        'col_hp
        '
        Me.col_hp.Text = "HP"
        Me.col_hp.Width = 48
        '
        'col_maxhp
        '
        Me.col_maxhp.Text = "Max HP"
        '
        'col_AC
        '
        Me.col_AC.Text = "AC"
        Me.col_AC.Width = 44
        '
        'col_fort
        '
        Me.col_fort.Text = "Fort"
        Me.col_fort.Width = 44
        '
        'col_ref
        '
        Me.col_ref.Text = "Ref"
        Me.col_ref.Width = 44
        '
        'col_will
        '
        Me.col_will.Text = "Will"
        Me.col_will.Width = 44
        '
        'col_duration
        '
        Me.col_duration.Text = "Duration"
        Me.col_duration.Width = 57
        '
        'btn_Next
        '
        Me.btn_Next.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Next.Location = New System.Drawing.Point(8, 368)
        Me.btn_Next.Name = "btn_Next"
        Me.btn_Next.Size = New System.Drawing.Size(496, 32)
        Me.btn_Next.TabIndex = 13
        Me.btn_Next.Text = "Next initiative"
        Me.btn_Next.UseVisualStyleBackColor = True
        '
        'btn_ChangeInit
        '
        Me.btn_ChangeInit.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ChangeInit.Location = New System.Drawing.Point(80, 40)
        Me.btn_ChangeInit.Name = "btn_ChangeInit"
        Me.btn_ChangeInit.Size = New System.Drawing.Size(72, 24)
        Me.btn_ChangeInit.TabIndex = 14
        Me.btn_ChangeInit.Text = "New initiative"
        Me.btn_ChangeInit.UseVisualStyleBackColor = True
        '
        'btn_Start
        '
        Me.btn_Start.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Start.Location = New System.Drawing.Point(8, 16)
        Me.btn_Start.Name = "btn_Start"
        Me.btn_Start.Size = New System.Drawing.Size(48, 48)
        Me.btn_Start.TabIndex = 17
        Me.btn_Start.Text = "Start"
        Me.btn_Start.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Combatants"
        '
        'lbl_Round
        '
        Me.lbl_Round.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Round.Location = New System.Drawing.Point(472, 88)
        Me.lbl_Round.Name = "lbl_Round"
        Me.lbl_Round.Size = New System.Drawing.Size(28, 16)
        Me.lbl_Round.TabIndex = 23
        Me.lbl_Round.Text = "0"
        Me.lbl_Round.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn_Kill
        '
        Me.btn_Kill.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Kill.Location = New System.Drawing.Point(8, 16)
        Me.btn_Kill.Name = "btn_Kill"
        Me.btn_Kill.Size = New System.Drawing.Size(72, 24)
        Me.btn_Kill.TabIndex = 24
        Me.btn_Kill.Text = "Kill"
        Me.btn_Kill.UseVisualStyleBackColor = True
        '
        'strike
        '
        Me.strike.AutoSize = True
        Me.strike.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.strike.Location = New System.Drawing.Point(548, 194)
        Me.strike.Name = "strike"
        Me.strike.Size = New System.Drawing.Size(31, 11)
        Me.strike.TabIndex = 25
        Me.strike.Text = "Label9"
        Me.strike.Visible = False
        '
        'btn_Damage
        '
        Me.btn_Damage.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Damage.Location = New System.Drawing.Point(8, 40)
        Me.btn_Damage.Name = "btn_Damage"
        Me.btn_Damage.Size = New System.Drawing.Size(72, 24)
        Me.btn_Damage.TabIndex = 28
        Me.btn_Damage.Text = "Set health"
        Me.btn_Damage.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btn_Start)
        Me.GroupBox2.Location = New System.Drawing.Point(440, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(64, 72)
        Me.GroupBox2.TabIndex = 33
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Flow"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(440, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Round:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.nostrike)
        Me.GroupBox3.Controls.Add(Me.btn_Res)
        Me.GroupBox3.Controls.Add(Me.btn_Kill)
        Me.GroupBox3.Controls.Add(Me.btn_ChangeInit)
        Me.GroupBox3.Controls.Add(Me.btn_Damage)
        Me.GroupBox3.Location = New System.Drawing.Point(272, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(160, 72)
        Me.GroupBox3.TabIndex = 34
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Combat actions"
        '
        'nostrike
        '
        Me.nostrike.AutoSize = True
        Me.nostrike.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nostrike.Location = New System.Drawing.Point(136, -8)
        Me.nostrike.Name = "nostrike"
        Me.nostrike.Size = New System.Drawing.Size(31, 11)
        Me.nostrike.TabIndex = 35
        Me.nostrike.Text = "Label9"
        Me.nostrike.Visible = False
        '
        'btn_Res
        '
        Me.btn_Res.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Res.Location = New System.Drawing.Point(80, 16)
        Me.btn_Res.Name = "btn_Res"
        Me.btn_Res.Size = New System.Drawing.Size(72, 24)
        Me.btn_Res.TabIndex = 29
        Me.btn_Res.Text = "Raise"
        Me.btn_Res.UseVisualStyleBackColor = True
        '
        'ofd
        '
        Me.ofd.DefaultExt = "twf"
        Me.ofd.FileName = "fight.twf"
        Me.ofd.Filter = "CyroZa Fight (*.twf)|*.twf"
        '
        'sfd
        '
        Me.sfd.DefaultExt = "twf"
        Me.sfd.FileName = "fight.twf"
        Me.sfd.Filter = "CyroZa Fight (*.twf)|*.twf"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(520, 432)
        Me.TabControl1.TabIndex = 35
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btn_Next)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.btn_Heal)
        Me.TabPage1.Controls.Add(Me.lbl_Round)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.lst_Combatants)
        Me.TabPage1.Controls.Add(Me.strike)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(512, 406)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Combat"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.lbl_Characters)
        Me.TabPage2.Controls.Add(Me.lst_Characters)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(512, 406)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Checks"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btn_ImportPCG)
        Me.GroupBox4.Controls.Add(Me.btn_ImportPCs)
        Me.GroupBox4.Controls.Add(Me.btn_DoCheck)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.cb_CheckType)
        Me.GroupBox4.Controls.Add(Me.cb_DC)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(496, 72)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Options"
        '
        'btn_ImportPCG
        '
        Me.btn_ImportPCG.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ImportPCG.Location = New System.Drawing.Point(384, 16)
        Me.btn_ImportPCG.Name = "btn_ImportPCG"
        Me.btn_ImportPCG.Size = New System.Drawing.Size(104, 24)
        Me.btn_ImportPCG.TabIndex = 10
        Me.btn_ImportPCG.Text = "Import from PCG file"
        Me.btn_ImportPCG.UseVisualStyleBackColor = True
        '
        'btn_ImportPCs
        '
        Me.btn_ImportPCs.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ImportPCs.Location = New System.Drawing.Point(384, 40)
        Me.btn_ImportPCs.Name = "btn_ImportPCs"
        Me.btn_ImportPCs.Size = New System.Drawing.Size(104, 24)
        Me.btn_ImportPCs.TabIndex = 9
        Me.btn_ImportPCs.Text = "Import from combat"
        Me.btn_ImportPCs.UseVisualStyleBackColor = True
        '
        'btn_DoCheck
        '
        Me.btn_DoCheck.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_DoCheck.Location = New System.Drawing.Point(200, 24)
        Me.btn_DoCheck.Name = "btn_DoCheck"
        Me.btn_DoCheck.Size = New System.Drawing.Size(168, 24)
        Me.btn_DoCheck.TabIndex = 8
        Me.btn_DoCheck.Text = "Perform check"
        Me.btn_DoCheck.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 7.25!)
        Me.Label2.Location = New System.Drawing.Point(8, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Difficulty class:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 7.25!)
        Me.Label1.Location = New System.Drawing.Point(96, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Type of check:"
        '
        'cb_CheckType
        '
        Me.cb_CheckType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_CheckType.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_CheckType.FormattingEnabled = True
        Me.cb_CheckType.Items.AddRange(New Object() {"Spot", "Listen"})
        Me.cb_CheckType.Location = New System.Drawing.Point(96, 32)
        Me.cb_CheckType.Name = "cb_CheckType"
        Me.cb_CheckType.Size = New System.Drawing.Size(80, 19)
        Me.cb_CheckType.TabIndex = 1
        '
        'cb_DC
        '
        Me.cb_DC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_DC.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_DC.FormattingEnabled = True
        Me.cb_DC.Items.AddRange(New Object() {"DC 5", "DC 10", "DC 11", "DC 12", "DC 13", "DC 14", "DC 15", "DC 16", "DC 17", "DC 18", "DC 19", "DC 20", "DC 21", "DC 22", "DC 23", "DC 24", "DC 25", "DC 26", "DC 27", "DC 28", "DC 29", "DC 30"})
        Me.cb_DC.Location = New System.Drawing.Point(8, 32)
        Me.cb_DC.Name = "cb_DC"
        Me.cb_DC.Size = New System.Drawing.Size(80, 19)
        Me.cb_DC.TabIndex = 4
        '
        'lbl_Characters
        '
        Me.lbl_Characters.AutoSize = True
        Me.lbl_Characters.Location = New System.Drawing.Point(8, 88)
        Me.lbl_Characters.Name = "lbl_Characters"
        Me.lbl_Characters.Size = New System.Drawing.Size(60, 13)
        Me.lbl_Characters.TabIndex = 3
        Me.lbl_Characters.Text = "Characters"
        '
        'lst_Characters
        '
        Me.lst_Characters.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.Bonuses, Me.ColumnHeader2})
        Me.lst_Characters.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lst_Characters.FullRowSelect = True
        Me.lst_Characters.GridLines = True
        Me.lst_Characters.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lst_Characters.Location = New System.Drawing.Point(8, 104)
        Me.lst_Characters.Name = "lst_Characters"
        Me.lst_Characters.Size = New System.Drawing.Size(496, 296)
        Me.lst_Characters.Sorting = System.Windows.Forms.SortOrder.Descending
        Me.lst_Characters.TabIndex = 0
        Me.lst_Characters.UseCompatibleStateImageBehavior = False
        Me.lst_Characters.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 98
        '
        'Bonuses
        '
        Me.Bonuses.Text = "Bonuses"
        Me.Bonuses.Width = 96
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Check result"
        Me.ColumnHeader2.Width = 298
        '
        'ofd_pcg
        '
        Me.ofd_pcg.Filter = "PCG files (*.PCG)|*.pcg|All files (*.*)|*.*"
        '
        'btn_Import
        '
        Me.btn_Import.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Import.Location = New System.Drawing.Point(88, 40)
        Me.btn_Import.Name = "btn_Import"
        Me.btn_Import.Size = New System.Drawing.Size(80, 24)
        Me.btn_Import.TabIndex = 34
        Me.btn_Import.Text = "Import combat"
        Me.btn_Import.UseVisualStyleBackColor = True
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(537, 449)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Main"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Add As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lst_Combatants As System.Windows.Forms.ListView
    Friend WithEvents col_name As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_init As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_hp As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_maxhp As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_AC As System.Windows.Forms.ColumnHeader
    Friend WithEvents btn_Next As System.Windows.Forms.Button
    Friend WithEvents btn_ChangeInit As System.Windows.Forms.Button
    Friend WithEvents btn_Start As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbl_Round As System.Windows.Forms.Label
    Friend WithEvents btn_Kill As System.Windows.Forms.Button
    Friend WithEvents strike As System.Windows.Forms.Label
    Friend WithEvents btn_Heal As System.Windows.Forms.Button
    Friend WithEvents btn_Damage As System.Windows.Forms.Button
    Friend WithEvents btn_AddEvent As System.Windows.Forms.Button
    Friend WithEvents col_duration As System.Windows.Forms.ColumnHeader
    Friend WithEvents btn_Remove As System.Windows.Forms.Button
    Friend WithEvents btn_Restore As System.Windows.Forms.Button
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents sfd As System.Windows.Forms.SaveFileDialog
    Friend WithEvents nostrike As System.Windows.Forms.Label
    Friend WithEvents btn_Res As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lst_Characters As System.Windows.Forms.ListView
    Friend WithEvents cb_CheckType As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cb_DC As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Characters As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_DoCheck As System.Windows.Forms.Button
    Friend WithEvents btn_ImportPCs As System.Windows.Forms.Button
    Friend WithEvents Bonuses As System.Windows.Forms.ColumnHeader
    Friend WithEvents btn_ImportPCG As System.Windows.Forms.Button
    Friend WithEvents ofd_pcg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents col_fort As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_ref As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_will As System.Windows.Forms.ColumnHeader
    Friend WithEvents btn_Import As System.Windows.Forms.Button
End Class
