Imports RoomPaymentLite.Support

Partial Class frmSetting
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetting))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.CheckBox4)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.TextBox4)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Controls.Add(Me.TextBox6)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.TextBox7)
        Me.GroupBox1.Controls.Add(Me.TextBox8)
        Me.GroupBox1.Controls.Add(Me.TextBox9)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.TextBox10)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.TextBox11)
        Me.GroupBox1.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(6752), EmbeddedResource.ReadInt32(6756))
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(6760))
        Me.GroupBox1.Name = StringResourceTable.ReadString(11039)
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(6764))
        Me.GroupBox1.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(6768), EmbeddedResource.ReadInt32(6772))
        Me.GroupBox1.TabIndex = EmbeddedResource.ReadInt32(6776)
        Me.GroupBox1.TabStop = EmbeddedResource.ReadInt32(6780) <> 0
        Me.GroupBox1.Text = StringResourceTable.ReadString(11058)
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = EmbeddedResource.ReadInt32(6784) <> 0
        Me.CheckBox1.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(6788), EmbeddedResource.ReadInt32(6792))
        Me.CheckBox1.Name = StringResourceTable.ReadString(11077)
        Me.CheckBox1.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(6796), EmbeddedResource.ReadInt32(6800))
        Me.CheckBox1.TabIndex = EmbeddedResource.ReadInt32(6804)
        Me.CheckBox1.Text = StringResourceTable.ReadString(11108)
        Me.CheckBox1.UseVisualStyleBackColor = EmbeddedResource.ReadInt32(6808) <> 0
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = EmbeddedResource.ReadInt32(6812) <> 0
        Me.CheckBox2.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(6816), EmbeddedResource.ReadInt32(6820))
        Me.CheckBox2.Name = StringResourceTable.ReadString(4176)
        Me.CheckBox2.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(6824), EmbeddedResource.ReadInt32(6828))
        Me.CheckBox2.TabIndex = EmbeddedResource.ReadInt32(6832)
        Me.CheckBox2.Text = StringResourceTable.ReadString(4203)
        Me.CheckBox2.UseVisualStyleBackColor = EmbeddedResource.ReadInt32(6836) <> 0
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = EmbeddedResource.ReadInt32(6840) <> 0
        Me.CheckBox3.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(6844), EmbeddedResource.ReadInt32(6848))
        Me.CheckBox3.Name = StringResourceTable.ReadString(4112)
        Me.CheckBox3.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(6852), EmbeddedResource.ReadInt32(6856))
        Me.CheckBox3.TabIndex = EmbeddedResource.ReadInt32(6860)
        Me.CheckBox3.Text = StringResourceTable.ReadString(4145)
        Me.CheckBox3.UseVisualStyleBackColor = EmbeddedResource.ReadInt32(6864) <> 0
        '
        'Label1
        '
        Me.Label1.AutoSize = EmbeddedResource.ReadInt32(6868) <> 0
        Me.Label1.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(6872), EmbeddedResource.ReadInt32(6876))
        Me.Label1.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(6880), EmbeddedResource.ReadInt32(6884), EmbeddedResource.ReadInt32(6888), EmbeddedResource.ReadInt32(6892))
        Me.Label1.Name = StringResourceTable.ReadString(11139)
        Me.Label1.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(6896), EmbeddedResource.ReadInt32(6900))
        Me.Label1.TabIndex = EmbeddedResource.ReadInt32(6904)
        Me.Label1.Text = StringResourceTable.ReadString(11154)
        '
        'Label2
        '
        Me.Label2.AutoSize = EmbeddedResource.ReadInt32(6908) <> 0
        Me.Label2.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(6912), EmbeddedResource.ReadInt32(6916))
        Me.Label2.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(6920), EmbeddedResource.ReadInt32(6924), EmbeddedResource.ReadInt32(6928), EmbeddedResource.ReadInt32(6932))
        Me.Label2.Name = StringResourceTable.ReadString(11175)
        Me.Label2.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(6936), EmbeddedResource.ReadInt32(6940))
        Me.Label2.TabIndex = EmbeddedResource.ReadInt32(6944)
        Me.Label2.Text = StringResourceTable.ReadString(11190)
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(6948), EmbeddedResource.ReadInt32(6952))
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(6956))
        Me.TextBox1.MaxLength = EmbeddedResource.ReadInt32(6960)
        Me.TextBox1.Name = StringResourceTable.ReadString(11215)
        Me.TextBox1.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(6964), EmbeddedResource.ReadInt32(6968))
        Me.TextBox1.TabIndex = EmbeddedResource.ReadInt32(6972)
        Me.TextBox1.TextAlign = CType(EmbeddedResource.ReadInt32(6976), System.Windows.Forms.HorizontalAlignment)
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(6980), EmbeddedResource.ReadInt32(6984))
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(6988))
        Me.TextBox2.Name = StringResourceTable.ReadString(11238)
        Me.TextBox2.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(6992), EmbeddedResource.ReadInt32(6996))
        Me.TextBox2.TabIndex = EmbeddedResource.ReadInt32(7000)
        '
        'Label3
        '
        Me.Label3.AutoSize = EmbeddedResource.ReadInt32(7004) <> 0
        Me.Label3.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7008), EmbeddedResource.ReadInt32(7012))
        Me.Label3.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7016), EmbeddedResource.ReadInt32(7020), EmbeddedResource.ReadInt32(7024), EmbeddedResource.ReadInt32(7028))
        Me.Label3.Name = StringResourceTable.ReadString(11259)
        Me.Label3.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7032), EmbeddedResource.ReadInt32(7036))
        Me.Label3.TabIndex = EmbeddedResource.ReadInt32(7040)
        Me.Label3.Text = StringResourceTable.ReadString(11274)
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = EmbeddedResource.ReadInt32(7044) <> 0
        Me.CheckBox4.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7048), EmbeddedResource.ReadInt32(7052))
        Me.CheckBox4.Name = StringResourceTable.ReadString(11299)
        Me.CheckBox4.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7056), EmbeddedResource.ReadInt32(7060))
        Me.CheckBox4.TabIndex = EmbeddedResource.ReadInt32(7064)
        Me.CheckBox4.Text = StringResourceTable.ReadString(11316)
        Me.CheckBox4.UseVisualStyleBackColor = EmbeddedResource.ReadInt32(7068) <> 0
        '
        'Label4
        '
        Me.Label4.AutoSize = EmbeddedResource.ReadInt32(7072) <> 0
        Me.Label4.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7076), EmbeddedResource.ReadInt32(7080))
        Me.Label4.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7084), EmbeddedResource.ReadInt32(7088), EmbeddedResource.ReadInt32(7092), EmbeddedResource.ReadInt32(7096))
        Me.Label4.Name = StringResourceTable.ReadString(3051)
        Me.Label4.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7100), EmbeddedResource.ReadInt32(7104))
        Me.Label4.TabIndex = EmbeddedResource.ReadInt32(7108)
        Me.Label4.Text = StringResourceTable.ReadString(11154)
        '
        'Label5
        '
        Me.Label5.AutoSize = EmbeddedResource.ReadInt32(7112) <> 0
        Me.Label5.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7116), EmbeddedResource.ReadInt32(7120))
        Me.Label5.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7124), EmbeddedResource.ReadInt32(7128), EmbeddedResource.ReadInt32(7132), EmbeddedResource.ReadInt32(7136))
        Me.Label5.Name = StringResourceTable.ReadString(4253)
        Me.Label5.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7140), EmbeddedResource.ReadInt32(7144))
        Me.Label5.TabIndex = EmbeddedResource.ReadInt32(7148)
        Me.Label5.Text = StringResourceTable.ReadString(11154)
        '
        'Label6
        '
        Me.Label6.AutoSize = EmbeddedResource.ReadInt32(7152) <> 0
        Me.Label6.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7156), EmbeddedResource.ReadInt32(7160))
        Me.Label6.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7164), EmbeddedResource.ReadInt32(7168), EmbeddedResource.ReadInt32(7172), EmbeddedResource.ReadInt32(7176))
        Me.Label6.Name = StringResourceTable.ReadString(2514)
        Me.Label6.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7180), EmbeddedResource.ReadInt32(7184))
        Me.Label6.TabIndex = EmbeddedResource.ReadInt32(7188)
        Me.Label6.Text = StringResourceTable.ReadString(11345)
        '
        'Label7
        '
        Me.Label7.AutoSize = EmbeddedResource.ReadInt32(7192) <> 0
        Me.Label7.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7196), EmbeddedResource.ReadInt32(7200))
        Me.Label7.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7204), EmbeddedResource.ReadInt32(7208), EmbeddedResource.ReadInt32(7212), EmbeddedResource.ReadInt32(7216))
        Me.Label7.Name = StringResourceTable.ReadString(2565)
        Me.Label7.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7220), EmbeddedResource.ReadInt32(7224))
        Me.Label7.TabIndex = EmbeddedResource.ReadInt32(7228)
        Me.Label7.Text = StringResourceTable.ReadString(11372)
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7232), EmbeddedResource.ReadInt32(7236))
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7240))
        Me.TextBox3.MaxLength = EmbeddedResource.ReadInt32(7244)
        Me.TextBox3.Name = StringResourceTable.ReadString(11395)
        Me.TextBox3.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7248), EmbeddedResource.ReadInt32(7252))
        Me.TextBox3.TabIndex = EmbeddedResource.ReadInt32(7256)
        Me.TextBox3.TextAlign = CType(EmbeddedResource.ReadInt32(7260), System.Windows.Forms.HorizontalAlignment)
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7264), EmbeddedResource.ReadInt32(7268))
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7272))
        Me.TextBox4.MaxLength = EmbeddedResource.ReadInt32(7276)
        Me.TextBox4.Name = StringResourceTable.ReadString(11420)
        Me.TextBox4.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7280), EmbeddedResource.ReadInt32(7284))
        Me.TextBox4.TabIndex = EmbeddedResource.ReadInt32(7288)
        Me.TextBox4.TextAlign = CType(EmbeddedResource.ReadInt32(7292), System.Windows.Forms.HorizontalAlignment)
        '
        'Label8
        '
        Me.Label8.AutoSize = EmbeddedResource.ReadInt32(7296) <> 0
        Me.Label8.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7300), EmbeddedResource.ReadInt32(7304))
        Me.Label8.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7308), EmbeddedResource.ReadInt32(7312), EmbeddedResource.ReadInt32(7316), EmbeddedResource.ReadInt32(7320))
        Me.Label8.Name = StringResourceTable.ReadString(11451)
        Me.Label8.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7324), EmbeddedResource.ReadInt32(7328))
        Me.Label8.TabIndex = EmbeddedResource.ReadInt32(7332)
        Me.Label8.Text = StringResourceTable.ReadString(11466)
        '
        'Label9
        '
        Me.Label9.AutoSize = EmbeddedResource.ReadInt32(7336) <> 0
        Me.Label9.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7340), EmbeddedResource.ReadInt32(7344))
        Me.Label9.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7348), EmbeddedResource.ReadInt32(7352), EmbeddedResource.ReadInt32(7356), EmbeddedResource.ReadInt32(7360))
        Me.Label9.Name = StringResourceTable.ReadString(11483)
        Me.Label9.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7364), EmbeddedResource.ReadInt32(7368))
        Me.Label9.TabIndex = EmbeddedResource.ReadInt32(7372)
        Me.Label9.Text = StringResourceTable.ReadString(11498)
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7376), EmbeddedResource.ReadInt32(7380))
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7384))
        Me.TextBox5.MaxLength = EmbeddedResource.ReadInt32(7388)
        Me.TextBox5.Name = StringResourceTable.ReadString(11543)
        Me.TextBox5.ScrollBars = CType(EmbeddedResource.ReadInt32(7392), System.Windows.Forms.ScrollBars)
        Me.TextBox5.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7396), EmbeddedResource.ReadInt32(7400))
        Me.TextBox5.TabIndex = EmbeddedResource.ReadInt32(7404)
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7408), EmbeddedResource.ReadInt32(7412))
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7416))
        Me.TextBox6.Name = StringResourceTable.ReadString(11560)
        Me.TextBox6.ScrollBars = CType(EmbeddedResource.ReadInt32(7420), System.Windows.Forms.ScrollBars)
        Me.TextBox6.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7424), EmbeddedResource.ReadInt32(7428))
        Me.TextBox6.TabIndex = EmbeddedResource.ReadInt32(7432)
        '
        'Label10
        '
        Me.Label10.AutoSize = EmbeddedResource.ReadInt32(7436) <> 0
        Me.Label10.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7440), EmbeddedResource.ReadInt32(7444))
        Me.Label10.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7448), EmbeddedResource.ReadInt32(7452), EmbeddedResource.ReadInt32(7456), EmbeddedResource.ReadInt32(7460))
        Me.Label10.Name = StringResourceTable.ReadString(11585)
        Me.Label10.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7464), EmbeddedResource.ReadInt32(7468))
        Me.Label10.TabIndex = EmbeddedResource.ReadInt32(7472)
        Me.Label10.Text = StringResourceTable.ReadString(11598)
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7476), EmbeddedResource.ReadInt32(7480))
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7484))
        Me.TextBox7.Name = StringResourceTable.ReadString(11617)
        Me.TextBox7.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7488), EmbeddedResource.ReadInt32(7492))
        Me.TextBox7.TabIndex = EmbeddedResource.ReadInt32(7496)
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7500), EmbeddedResource.ReadInt32(7504))
        Me.TextBox8.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7508))
        Me.TextBox8.Name = StringResourceTable.ReadString(11644)
        Me.TextBox8.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7512), EmbeddedResource.ReadInt32(7516))
        Me.TextBox8.TabIndex = EmbeddedResource.ReadInt32(7520)
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7524), EmbeddedResource.ReadInt32(7528))
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7532))
        Me.TextBox9.Name = StringResourceTable.ReadString(11665)
        Me.TextBox9.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7536), EmbeddedResource.ReadInt32(7540))
        Me.TextBox9.TabIndex = EmbeddedResource.ReadInt32(7544)
        '
        'Label11
        '
        Me.Label11.AutoSize = EmbeddedResource.ReadInt32(7548) <> 0
        Me.Label11.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7552), EmbeddedResource.ReadInt32(7556))
        Me.Label11.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7560), EmbeddedResource.ReadInt32(7564), EmbeddedResource.ReadInt32(7568), EmbeddedResource.ReadInt32(7572))
        Me.Label11.Name = StringResourceTable.ReadString(4381)
        Me.Label11.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7576), EmbeddedResource.ReadInt32(7580))
        Me.Label11.TabIndex = EmbeddedResource.ReadInt32(7584)
        Me.Label11.Text = StringResourceTable.ReadString(11686)
        '
        'Label12
        '
        Me.Label12.AutoSize = EmbeddedResource.ReadInt32(7588) <> 0
        Me.Label12.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7592), EmbeddedResource.ReadInt32(7596))
        Me.Label12.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7600), EmbeddedResource.ReadInt32(7604), EmbeddedResource.ReadInt32(7608), EmbeddedResource.ReadInt32(7612))
        Me.Label12.Name = StringResourceTable.ReadString(4320)
        Me.Label12.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7616), EmbeddedResource.ReadInt32(7620))
        Me.Label12.TabIndex = EmbeddedResource.ReadInt32(7624)
        Me.Label12.Text = StringResourceTable.ReadString(11711)
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7628), EmbeddedResource.ReadInt32(7632))
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7636))
        Me.TextBox10.Name = StringResourceTable.ReadString(11736)
        Me.TextBox10.ScrollBars = CType(EmbeddedResource.ReadInt32(7640), System.Windows.Forms.ScrollBars)
        Me.TextBox10.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7644), EmbeddedResource.ReadInt32(7648))
        Me.TextBox10.TabIndex = EmbeddedResource.ReadInt32(7652)
        '
        'Label13
        '
        Me.Label13.AutoSize = EmbeddedResource.ReadInt32(7656) <> 0
        Me.Label13.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7660), EmbeddedResource.ReadInt32(7664))
        Me.Label13.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7668), EmbeddedResource.ReadInt32(7672), EmbeddedResource.ReadInt32(7676), EmbeddedResource.ReadInt32(7680))
        Me.Label13.Name = StringResourceTable.ReadString(1763)
        Me.Label13.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7684), EmbeddedResource.ReadInt32(7688))
        Me.Label13.TabIndex = EmbeddedResource.ReadInt32(7692)
        Me.Label13.Text = StringResourceTable.ReadString(11757)
        '
        'Label14
        '
        Me.Label14.AutoSize = EmbeddedResource.ReadInt32(7696) <> 0
        Me.Label14.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7700), EmbeddedResource.ReadInt32(7704))
        Me.Label14.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7708), EmbeddedResource.ReadInt32(7712), EmbeddedResource.ReadInt32(7716), EmbeddedResource.ReadInt32(7720))
        Me.Label14.Name = StringResourceTable.ReadString(1656)
        Me.Label14.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7724), EmbeddedResource.ReadInt32(7728))
        Me.Label14.TabIndex = EmbeddedResource.ReadInt32(7732)
        Me.Label14.Text = StringResourceTable.ReadString(11772)
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7736), EmbeddedResource.ReadInt32(7740))
        Me.TextBox11.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7744))
        Me.TextBox11.Name = StringResourceTable.ReadString(11793)
        Me.TextBox11.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7748), EmbeddedResource.ReadInt32(7752))
        Me.TextBox11.TabIndex = EmbeddedResource.ReadInt32(7756)
        '
        'Button1
        '
        ControlBackColorSetter.Apply(Me.Button1, ControlColorFactory.Create())
        Me.Button1.Font = New System.Drawing.Font(StringResourceTable.ReadString(1179), EmbeddedResource.ReadSingle(7760), CType(EmbeddedResource.ReadInt32(7764), System.Drawing.FontStyle), CType(EmbeddedResource.ReadInt32(7768), System.Drawing.GraphicsUnit), CByte(EmbeddedResource.ReadInt32(7772)))
        Me.Button1.ForeColor = ControlTextColorFactory.Create()
        Me.Button1.Image = CType(resources.GetObject(StringResourceTable.ReadString(11810)), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7776), EmbeddedResource.ReadInt32(7780))
        Me.Button1.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7784))
        Me.Button1.Name = StringResourceTable.ReadString(11837)
        Me.Button1.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7788), EmbeddedResource.ReadInt32(7792))
        Me.Button1.TabIndex = EmbeddedResource.ReadInt32(7796)
        Me.Button1.Text = StringResourceTable.ReadString(11852)
        Me.Button1.TextAlign = CType(EmbeddedResource.ReadInt32(7800), System.Drawing.ContentAlignment)
        Me.Button1.TextImageRelation = CType(EmbeddedResource.ReadInt32(7804), System.Windows.Forms.TextImageRelation)
        Me.Button1.UseVisualStyleBackColor = EmbeddedResource.ReadInt32(7808) <> 0
        '
        'Button2
        '
        ControlBackColorSetter.Apply(Me.Button2, ControlColorFactory.Create())
        Me.Button2.Font = New System.Drawing.Font(StringResourceTable.ReadString(1179), EmbeddedResource.ReadSingle(7812), CType(EmbeddedResource.ReadInt32(7816), System.Drawing.FontStyle), CType(EmbeddedResource.ReadInt32(7820), System.Drawing.GraphicsUnit), CByte(EmbeddedResource.ReadInt32(7824)))
        Me.Button2.ForeColor = ControlTextColorFactory.Create()
        Me.Button2.Image = CType(resources.GetObject(StringResourceTable.ReadString(11863)), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7828), EmbeddedResource.ReadInt32(7832))
        Me.Button2.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7836))
        Me.Button2.Name = StringResourceTable.ReadString(11890)
        Me.Button2.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7840), EmbeddedResource.ReadInt32(7844))
        Me.Button2.TabIndex = EmbeddedResource.ReadInt32(7848)
        Me.Button2.Text = StringResourceTable.ReadString(11905)
        Me.Button2.TextAlign = CType(EmbeddedResource.ReadInt32(7852), System.Drawing.ContentAlignment)
        Me.Button2.TextImageRelation = CType(EmbeddedResource.ReadInt32(7856), System.Windows.Forms.TextImageRelation)
        Me.Button2.UseVisualStyleBackColor = EmbeddedResource.ReadInt32(7860) <> 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.TextBox12)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.TextBox13)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.TextBox14)
        Me.GroupBox2.Controls.Add(Me.CheckBox5)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.TextBox15)
        Me.GroupBox2.Controls.Add(Me.CheckBox6)
        Me.GroupBox2.Controls.Add(Me.CheckBox7)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.TextBox16)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.TextBox17)
        Me.GroupBox2.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7864), EmbeddedResource.ReadInt32(7868))
        Me.GroupBox2.Name = StringResourceTable.ReadString(11920)
        Me.GroupBox2.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7872), EmbeddedResource.ReadInt32(7876))
        Me.GroupBox2.TabIndex = EmbeddedResource.ReadInt32(7880)
        Me.GroupBox2.TabStop = EmbeddedResource.ReadInt32(7884) <> 0
        Me.GroupBox2.Text = StringResourceTable.ReadString(11939)
        '
        'Label15
        '
        Me.Label15.AutoSize = EmbeddedResource.ReadInt32(7888) <> 0
        Me.Label15.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7892), EmbeddedResource.ReadInt32(7896))
        Me.Label15.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(7900), EmbeddedResource.ReadInt32(7904), EmbeddedResource.ReadInt32(7908), EmbeddedResource.ReadInt32(7912))
        Me.Label15.Name = StringResourceTable.ReadString(11974)
        Me.Label15.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7916), EmbeddedResource.ReadInt32(7920))
        Me.Label15.TabIndex = EmbeddedResource.ReadInt32(7924)
        Me.Label15.Text = StringResourceTable.ReadString(11993)
        '
        'Button3
        '
        ControlBackColorSetter.Apply(Me.Button3, ControlColorFactory.Create())
        Me.Button3.Font = New System.Drawing.Font(StringResourceTable.ReadString(854), EmbeddedResource.ReadSingle(7928), CType(EmbeddedResource.ReadInt32(7932), System.Drawing.FontStyle), CType(EmbeddedResource.ReadInt32(7936), System.Drawing.GraphicsUnit), CByte(EmbeddedResource.ReadInt32(7940)))
        Me.Button3.ForeColor = ControlTextColorFactory.Create()
        Me.Button3.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7944), EmbeddedResource.ReadInt32(7948))
        Me.Button3.Name = StringResourceTable.ReadString(12008)
        Me.Button3.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7952), EmbeddedResource.ReadInt32(7956))
        Me.Button3.TabIndex = EmbeddedResource.ReadInt32(7960)
        Me.Button3.Text = StringResourceTable.ReadString(12033)
        Me.Button3.UseVisualStyleBackColor = EmbeddedResource.ReadInt32(7964) <> 0
        '
        'Button4
        '
        ControlBackColorSetter.Apply(Me.Button4, ControlColorFactory.Create())
        Me.Button4.Font = New System.Drawing.Font(StringResourceTable.ReadString(854), EmbeddedResource.ReadSingle(7968), CType(EmbeddedResource.ReadInt32(7972), System.Drawing.FontStyle), CType(EmbeddedResource.ReadInt32(7976), System.Drawing.GraphicsUnit), CByte(EmbeddedResource.ReadInt32(7980)))
        Me.Button4.ForeColor = ControlTextColorFactory.Create()
        Me.Button4.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(7984), EmbeddedResource.ReadInt32(7988))
        Me.Button4.Name = StringResourceTable.ReadString(12044)
        Me.Button4.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(7992), EmbeddedResource.ReadInt32(7996))
        Me.Button4.TabIndex = EmbeddedResource.ReadInt32(8000)
        Me.Button4.Text = StringResourceTable.ReadString(12063)
        Me.Button4.UseVisualStyleBackColor = EmbeddedResource.ReadInt32(8004) <> 0
        '
        'PictureBox1
        '
        PictureBoxSizeModeSetter.Apply(Me.PictureBox1, ZoomSizeModeProvider.GetValue())
        Me.PictureBox1.Image = CType(resources.GetObject(StringResourceTable.ReadString(12080)), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(8008), EmbeddedResource.ReadInt32(8012))
        Me.PictureBox1.Name = StringResourceTable.ReadString(12111)
        Me.PictureBox1.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(8016), EmbeddedResource.ReadInt32(8020))
        Me.PictureBox1.SizeMode = CType(EmbeddedResource.ReadInt32(8024), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBox1.TabIndex = EmbeddedResource.ReadInt32(8028)
        Me.PictureBox1.TabStop = EmbeddedResource.ReadInt32(8032) <> 0
        '
        'Label16
        '
        Me.Label16.AutoSize = EmbeddedResource.ReadInt32(8036) <> 0
        Me.Label16.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(8040), EmbeddedResource.ReadInt32(8044))
        Me.Label16.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(8048), EmbeddedResource.ReadInt32(8052), EmbeddedResource.ReadInt32(8056), EmbeddedResource.ReadInt32(8060))
        Me.Label16.Name = StringResourceTable.ReadString(12130)
        Me.Label16.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(8064), EmbeddedResource.ReadInt32(8068))
        Me.Label16.TabIndex = EmbeddedResource.ReadInt32(8072)
        Me.Label16.Text = StringResourceTable.ReadString(12145)
        '
        'Label17
        '
        Me.Label17.AutoSize = EmbeddedResource.ReadInt32(8076) <> 0
        Me.Label17.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(8080), EmbeddedResource.ReadInt32(8084))
        Me.Label17.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(8088), EmbeddedResource.ReadInt32(8092), EmbeddedResource.ReadInt32(8096), EmbeddedResource.ReadInt32(8100))
        Me.Label17.Name = StringResourceTable.ReadString(12152)
        Me.Label17.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(8104), EmbeddedResource.ReadInt32(8108))
        Me.Label17.TabIndex = EmbeddedResource.ReadInt32(8112)
        Me.Label17.Text = StringResourceTable.ReadString(12167)
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(8116), EmbeddedResource.ReadInt32(8120))
        Me.TextBox12.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(8124))
        Me.TextBox12.MaxLength = EmbeddedResource.ReadInt32(8128)
        Me.TextBox12.Name = StringResourceTable.ReadString(12178)
        Me.TextBox12.ScrollBars = CType(EmbeddedResource.ReadInt32(8132), System.Windows.Forms.ScrollBars)
        Me.TextBox12.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(8136), EmbeddedResource.ReadInt32(8140))
        Me.TextBox12.TabIndex = EmbeddedResource.ReadInt32(8144)
        Me.TextBox12.TextAlign = CType(EmbeddedResource.ReadInt32(8148), System.Windows.Forms.HorizontalAlignment)
        '
        'Label18
        '
        Me.Label18.AutoSize = EmbeddedResource.ReadInt32(8152) <> 0
        Me.Label18.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(8156), EmbeddedResource.ReadInt32(8160))
        Me.Label18.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(8164), EmbeddedResource.ReadInt32(8168), EmbeddedResource.ReadInt32(8172), EmbeddedResource.ReadInt32(8176))
        Me.Label18.Name = StringResourceTable.ReadString(12201)
        Me.Label18.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(8180), EmbeddedResource.ReadInt32(8184))
        Me.Label18.TabIndex = EmbeddedResource.ReadInt32(8188)
        Me.Label18.Text = StringResourceTable.ReadString(12145)
        '
        'Label19
        '
        Me.Label19.AutoSize = EmbeddedResource.ReadInt32(8192) <> 0
        Me.Label19.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(8196), EmbeddedResource.ReadInt32(8200))
        Me.Label19.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(8204), EmbeddedResource.ReadInt32(8208), EmbeddedResource.ReadInt32(8212), EmbeddedResource.ReadInt32(8216))
        Me.Label19.Name = StringResourceTable.ReadString(12216)
        Me.Label19.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(8220), EmbeddedResource.ReadInt32(8224))
        Me.Label19.TabIndex = EmbeddedResource.ReadInt32(8228)
        Me.Label19.Text = StringResourceTable.ReadString(12167)
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(8232), EmbeddedResource.ReadInt32(8236))
        Me.TextBox13.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(8240))
        Me.TextBox13.MaxLength = EmbeddedResource.ReadInt32(8244)
        Me.TextBox13.Name = StringResourceTable.ReadString(12231)
        Me.TextBox13.ScrollBars = CType(EmbeddedResource.ReadInt32(8248), System.Windows.Forms.ScrollBars)
        Me.TextBox13.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(8252), EmbeddedResource.ReadInt32(8256))
        Me.TextBox13.TabIndex = EmbeddedResource.ReadInt32(8260)
        Me.TextBox13.TextAlign = CType(EmbeddedResource.ReadInt32(8264), System.Windows.Forms.HorizontalAlignment)
        '
        'Label20
        '
        Me.Label20.AutoSize = EmbeddedResource.ReadInt32(8268) <> 0
        Me.Label20.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(8272), EmbeddedResource.ReadInt32(8276))
        Me.Label20.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(8280), EmbeddedResource.ReadInt32(8284), EmbeddedResource.ReadInt32(8288), EmbeddedResource.ReadInt32(8292))
        Me.Label20.Name = StringResourceTable.ReadString(12254)
        Me.Label20.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(8296), EmbeddedResource.ReadInt32(8300))
        Me.Label20.TabIndex = EmbeddedResource.ReadInt32(8304)
        Me.Label20.Text = StringResourceTable.ReadString(12145)
        '
        'Label21
        '
        Me.Label21.AutoSize = EmbeddedResource.ReadInt32(8308) <> 0
        Me.Label21.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(8312), EmbeddedResource.ReadInt32(8316))
        Me.Label21.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(8320), EmbeddedResource.ReadInt32(8324), EmbeddedResource.ReadInt32(8328), EmbeddedResource.ReadInt32(8332))
        Me.Label21.Name = StringResourceTable.ReadString(12269)
        Me.Label21.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(8336), EmbeddedResource.ReadInt32(8340))
        Me.Label21.TabIndex = EmbeddedResource.ReadInt32(8344)
        Me.Label21.Text = StringResourceTable.ReadString(12167)
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(8348), EmbeddedResource.ReadInt32(8352))
        Me.TextBox14.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(8356))
        Me.TextBox14.MaxLength = EmbeddedResource.ReadInt32(8360)
        Me.TextBox14.Name = StringResourceTable.ReadString(12284)
        Me.TextBox14.ScrollBars = CType(EmbeddedResource.ReadInt32(8364), System.Windows.Forms.ScrollBars)
        Me.TextBox14.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(8368), EmbeddedResource.ReadInt32(8372))
        Me.TextBox14.TabIndex = EmbeddedResource.ReadInt32(8376)
        Me.TextBox14.TextAlign = CType(EmbeddedResource.ReadInt32(8380), System.Windows.Forms.HorizontalAlignment)
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = EmbeddedResource.ReadInt32(8384) <> 0
        Me.CheckBox5.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(8388), EmbeddedResource.ReadInt32(8392))
        Me.CheckBox5.Name = StringResourceTable.ReadString(12307)
        Me.CheckBox5.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(8396), EmbeddedResource.ReadInt32(8400))
        Me.CheckBox5.TabIndex = EmbeddedResource.ReadInt32(8404)
        Me.CheckBox5.Text = StringResourceTable.ReadString(12322)
        Me.CheckBox5.UseVisualStyleBackColor = EmbeddedResource.ReadInt32(8408) <> 0
        '
        'Label22
        '
        Me.Label22.AutoSize = EmbeddedResource.ReadInt32(8412) <> 0
        Me.Label22.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(8416), EmbeddedResource.ReadInt32(8420))
        Me.Label22.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(8424), EmbeddedResource.ReadInt32(8428), EmbeddedResource.ReadInt32(8432), EmbeddedResource.ReadInt32(8436))
        Me.Label22.Name = StringResourceTable.ReadString(12335)
        Me.Label22.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(8440), EmbeddedResource.ReadInt32(8444))
        Me.Label22.TabIndex = EmbeddedResource.ReadInt32(8448)
        Me.Label22.Text = StringResourceTable.ReadString(12350)
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(8452), EmbeddedResource.ReadInt32(8456))
        Me.TextBox15.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(8460))
        Me.TextBox15.MaxLength = EmbeddedResource.ReadInt32(8464)
        Me.TextBox15.Name = StringResourceTable.ReadString(12383)
        Me.TextBox15.ScrollBars = CType(EmbeddedResource.ReadInt32(8468), System.Windows.Forms.ScrollBars)
        Me.TextBox15.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(8472), EmbeddedResource.ReadInt32(8476))
        Me.TextBox15.TabIndex = EmbeddedResource.ReadInt32(8480)
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = EmbeddedResource.ReadInt32(8484) <> 0
        Me.CheckBox6.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(8488), EmbeddedResource.ReadInt32(8492))
        Me.CheckBox6.Name = StringResourceTable.ReadString(12398)
        Me.CheckBox6.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(8496), EmbeddedResource.ReadInt32(8500))
        Me.CheckBox6.TabIndex = EmbeddedResource.ReadInt32(8504)
        Me.CheckBox6.Text = StringResourceTable.ReadString(12322)
        Me.CheckBox6.UseVisualStyleBackColor = EmbeddedResource.ReadInt32(8508) <> 0
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = EmbeddedResource.ReadInt32(8512) <> 0
        Me.CheckBox7.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(8516), EmbeddedResource.ReadInt32(8520))
        Me.CheckBox7.Name = StringResourceTable.ReadString(12413)
        Me.CheckBox7.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(8524), EmbeddedResource.ReadInt32(8528))
        Me.CheckBox7.TabIndex = EmbeddedResource.ReadInt32(8532)
        Me.CheckBox7.Text = StringResourceTable.ReadString(12322)
        Me.CheckBox7.UseVisualStyleBackColor = EmbeddedResource.ReadInt32(8536) <> 0
        '
        'Label23
        '
        Me.Label23.AutoSize = EmbeddedResource.ReadInt32(8540) <> 0
        Me.Label23.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(8544), EmbeddedResource.ReadInt32(8548))
        Me.Label23.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(8552), EmbeddedResource.ReadInt32(8556), EmbeddedResource.ReadInt32(8560), EmbeddedResource.ReadInt32(8564))
        Me.Label23.Name = StringResourceTable.ReadString(12428)
        Me.Label23.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(8568), EmbeddedResource.ReadInt32(8572))
        Me.Label23.TabIndex = EmbeddedResource.ReadInt32(8576)
        Me.Label23.Text = StringResourceTable.ReadString(12443)
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(8580), EmbeddedResource.ReadInt32(8584))
        Me.TextBox16.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(8588))
        Me.TextBox16.MaxLength = EmbeddedResource.ReadInt32(8592)
        Me.TextBox16.Name = StringResourceTable.ReadString(12476)
        Me.TextBox16.ScrollBars = CType(EmbeddedResource.ReadInt32(8596), System.Windows.Forms.ScrollBars)
        Me.TextBox16.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(8600), EmbeddedResource.ReadInt32(8604))
        Me.TextBox16.TabIndex = EmbeddedResource.ReadInt32(8608)
        '
        'Label24
        '
        Me.Label24.AutoSize = EmbeddedResource.ReadInt32(8612) <> 0
        Me.Label24.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(8616), EmbeddedResource.ReadInt32(8620))
        Me.Label24.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(8624), EmbeddedResource.ReadInt32(8628), EmbeddedResource.ReadInt32(8632), EmbeddedResource.ReadInt32(8636))
        Me.Label24.Name = StringResourceTable.ReadString(12491)
        Me.Label24.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(8640), EmbeddedResource.ReadInt32(8644))
        Me.Label24.TabIndex = EmbeddedResource.ReadInt32(8648)
        Me.Label24.Text = StringResourceTable.ReadString(12506)
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(EmbeddedResource.ReadInt32(8652), EmbeddedResource.ReadInt32(8656))
        Me.TextBox17.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(8660))
        Me.TextBox17.MaxLength = EmbeddedResource.ReadInt32(8664)
        Me.TextBox17.Name = StringResourceTable.ReadString(12539)
        Me.TextBox17.ScrollBars = CType(EmbeddedResource.ReadInt32(8668), System.Windows.Forms.ScrollBars)
        Me.TextBox17.Size = New System.Drawing.Size(EmbeddedResource.ReadInt32(8672), EmbeddedResource.ReadInt32(8676))
        Me.TextBox17.TabIndex = EmbeddedResource.ReadInt32(8680)
        '
        'frmSetting
        '
        Me.Appearance.Options.UseFont = EmbeddedResource.ReadInt32(8684) <> 0
        Me.AutoScaleDimensions = New System.Drawing.SizeF(EmbeddedResource.ReadSingle(8688), EmbeddedResource.ReadSingle(8692))
        Me.AutoScaleMode = CType(EmbeddedResource.ReadInt32(8696), System.Windows.Forms.AutoScaleMode)
        Me.ClientSize = New System.Drawing.Size(EmbeddedResource.ReadInt32(8700), EmbeddedResource.ReadInt32(8704))
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font(StringResourceTable.ReadString(1179), EmbeddedResource.ReadSingle(8708), CType(EmbeddedResource.ReadInt32(8712), System.Drawing.FontStyle), CType(EmbeddedResource.ReadInt32(8716), System.Drawing.GraphicsUnit), CByte(EmbeddedResource.ReadInt32(8720)))
        Me.FormBorderStyle = CType(EmbeddedResource.ReadInt32(8724), System.Windows.Forms.FormBorderStyle)
        Me.KeyPreview = EmbeddedResource.ReadInt32(8728) <> 0
        Me.Margin = New System.Windows.Forms.Padding(EmbeddedResource.ReadInt32(8732))
        Me.MaximizeBox = EmbeddedResource.ReadInt32(8736) <> 0
        Me.MinimizeBox = EmbeddedResource.ReadInt32(8740) <> 0
        Me.Name = StringResourceTable.ReadString(12554)
        Me.StartPosition = CType(EmbeddedResource.ReadInt32(8744), System.Windows.Forms.FormStartPosition)
        Me.Text = StringResourceTable.ReadString(12575)
        Me.GroupBox1.ResumeLayout(EmbeddedResource.ReadInt32(8748) <> 0)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(EmbeddedResource.ReadInt32(8752) <> 0)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(EmbeddedResource.ReadInt32(8756) <> 0)

    End Sub

    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
End Class
