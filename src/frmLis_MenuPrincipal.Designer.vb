<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLis_MenuPrincipal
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLis_MenuPrincipal))
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblReg = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPrm = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grdCli = New System.Windows.Forms.DataGridView()
        Me.Fol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Per = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Esp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FecR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FecA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Con = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Min = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Asu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Msg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CveLoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Psw = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblHora = New System.Windows.Forms.Label()
        Me.lblFecha = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.txtTel = New System.Windows.Forms.TextBox()
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnLimpiar = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.dtpFec = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.RegistrarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.AsignarMesasToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarNomToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ModificarPerToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ModificarTelToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImprimirToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ListaDeEsperaToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.WhatsAppToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.WhatsAppPruebaToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        CType(Me.grdCli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.Blue
        Me.lblVersion.Location = New System.Drawing.Point(84, 52)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(216, 22)
        Me.lblVersion.TabIndex = 57
        Me.lblVersion.Text = "Versión  06/01/2016  1.5.0.10501"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblReg
        '
        Me.lblReg.BackColor = System.Drawing.SystemColors.Control
        Me.lblReg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblReg.Location = New System.Drawing.Point(49, 498)
        Me.lblReg.Name = "lblReg"
        Me.lblReg.Size = New System.Drawing.Size(38, 16)
        Me.lblReg.TabIndex = 110
        Me.lblReg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblReg, "Folios")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(665, 500)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 122
        Me.Label2.Text = "Minutos"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(480, 499)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(138, 13)
        Me.Label1.TabIndex = 121
        Me.Label1.Text = "Tiempo de espera promedio"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPrm
        '
        Me.lblPrm.BackColor = System.Drawing.SystemColors.Control
        Me.lblPrm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrm.Location = New System.Drawing.Point(621, 498)
        Me.lblPrm.Name = "lblPrm"
        Me.lblPrm.Size = New System.Drawing.Size(38, 16)
        Me.lblPrm.TabIndex = 120
        Me.lblPrm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblPrm, "Lista de espera pomedio")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 499)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 13)
        Me.Label7.TabIndex = 117
        Me.Label7.Text = "Folios"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdCli
        '
        Me.grdCli.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdCli.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdCli.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.grdCli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Fol, Me.Per, Me.Hor, Me.Esp, Me.Tel, Me.Nom, Me.Sta, Me.FecR, Me.FecA, Me.Con, Me.Min, Me.Asu, Me.Msg, Me.CveLoc, Me.Psw})
        Me.grdCli.Location = New System.Drawing.Point(5, 4)
        Me.grdCli.Name = "grdCli"
        Me.grdCli.ReadOnly = True
        Me.grdCli.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdCli.RowTemplate.Height = 30
        Me.grdCli.RowTemplate.ReadOnly = True
        Me.grdCli.Size = New System.Drawing.Size(709, 492)
        Me.grdCli.TabIndex = 0
        '
        'Fol
        '
        Me.Fol.DataPropertyName = "aCve"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Fol.DefaultCellStyle = DataGridViewCellStyle11
        Me.Fol.HeaderText = "Folio"
        Me.Fol.MaxInputLength = 4
        Me.Fol.Name = "Fol"
        Me.Fol.ReadOnly = True
        Me.Fol.Width = 60
        '
        'Per
        '
        Me.Per.DataPropertyName = "aPer"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Per.DefaultCellStyle = DataGridViewCellStyle12
        Me.Per.HeaderText = "Personas"
        Me.Per.MaxInputLength = 5
        Me.Per.Name = "Per"
        Me.Per.ReadOnly = True
        Me.Per.Width = 60
        '
        'Hor
        '
        Me.Hor.DataPropertyName = "aHorR"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Hor.DefaultCellStyle = DataGridViewCellStyle13
        Me.Hor.HeaderText = "Hora"
        Me.Hor.MaxInputLength = 5
        Me.Hor.Name = "Hor"
        Me.Hor.ReadOnly = True
        Me.Hor.Width = 60
        '
        'Esp
        '
        Me.Esp.DataPropertyName = "aMinE"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Esp.DefaultCellStyle = DataGridViewCellStyle14
        Me.Esp.HeaderText = "Espera"
        Me.Esp.MaxInputLength = 5
        Me.Esp.Name = "Esp"
        Me.Esp.ReadOnly = True
        Me.Esp.Width = 60
        '
        'Tel
        '
        Me.Tel.DataPropertyName = "aTel"
        Me.Tel.HeaderText = "Teléfono"
        Me.Tel.Name = "Tel"
        Me.Tel.ReadOnly = True
        Me.Tel.Width = 105
        '
        'Nom
        '
        Me.Nom.DataPropertyName = "aNom"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Nom.DefaultCellStyle = DataGridViewCellStyle15
        Me.Nom.HeaderText = "Nombre del Cliente"
        Me.Nom.MaxInputLength = 80
        Me.Nom.Name = "Nom"
        Me.Nom.ReadOnly = True
        Me.Nom.Width = 350
        '
        'Sta
        '
        Me.Sta.DataPropertyName = "aSta"
        Me.Sta.HeaderText = "Status"
        Me.Sta.Name = "Sta"
        Me.Sta.ReadOnly = True
        Me.Sta.Visible = False
        '
        'FecR
        '
        Me.FecR.DataPropertyName = "aFecR"
        Me.FecR.HeaderText = "FechaR"
        Me.FecR.Name = "FecR"
        Me.FecR.ReadOnly = True
        Me.FecR.Visible = False
        '
        'FecA
        '
        Me.FecA.DataPropertyName = "aFecA"
        Me.FecA.HeaderText = "FechaA"
        Me.FecA.Name = "FecA"
        Me.FecA.ReadOnly = True
        Me.FecA.Visible = False
        '
        'Con
        '
        Me.Con.DataPropertyName = "aCon"
        DataGridViewCellStyle16.Format = "N0"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.Con.DefaultCellStyle = DataGridViewCellStyle16
        Me.Con.HeaderText = "Con"
        Me.Con.MaxInputLength = 8
        Me.Con.Name = "Con"
        Me.Con.ReadOnly = True
        Me.Con.Visible = False
        '
        'Min
        '
        Me.Min.DataPropertyName = "aMin"
        Me.Min.HeaderText = "Min"
        Me.Min.Name = "Min"
        Me.Min.ReadOnly = True
        Me.Min.Visible = False
        '
        'Asu
        '
        Me.Asu.DataPropertyName = "aAsunto"
        Me.Asu.HeaderText = "Column11"
        Me.Asu.Name = "Asu"
        Me.Asu.ReadOnly = True
        Me.Asu.Visible = False
        '
        'Msg
        '
        Me.Msg.DataPropertyName = "aMensaje"
        Me.Msg.HeaderText = "Column12"
        Me.Msg.Name = "Msg"
        Me.Msg.ReadOnly = True
        Me.Msg.Visible = False
        '
        'CveLoc
        '
        Me.CveLoc.DataPropertyName = "aCveLoc"
        Me.CveLoc.HeaderText = "Column13"
        Me.CveLoc.Name = "CveLoc"
        Me.CveLoc.ReadOnly = True
        Me.CveLoc.Visible = False
        '
        'Psw
        '
        Me.Psw.DataPropertyName = "aPsw"
        Me.Psw.HeaderText = "Column14"
        Me.Psw.Name = "Psw"
        Me.Psw.ReadOnly = True
        Me.Psw.Visible = False
        '
        'lblHora
        '
        Me.lblHora.BackColor = System.Drawing.Color.Transparent
        Me.lblHora.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHora.ForeColor = System.Drawing.Color.Blue
        Me.lblHora.Location = New System.Drawing.Point(621, 53)
        Me.lblHora.Name = "lblHora"
        Me.lblHora.Size = New System.Drawing.Size(93, 21)
        Me.lblHora.TabIndex = 112
        Me.lblHora.Text = "03:49:43 p.m."
        Me.lblHora.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFecha
        '
        Me.lblFecha.BackColor = System.Drawing.Color.Transparent
        Me.lblFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFecha.ForeColor = System.Drawing.Color.Blue
        Me.lblFecha.Location = New System.Drawing.Point(621, 32)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(93, 21)
        Me.lblFecha.TabIndex = 113
        Me.lblFecha.Text = "06/01/2016"
        Me.lblFecha.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'txtTel
        '
        Me.txtTel.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTel.Location = New System.Drawing.Point(364, 43)
        Me.txtTel.MaxLength = 13
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(177, 31)
        Me.txtTel.TabIndex = 122
        Me.ToolTip1.SetToolTip(Me.txtTel, "Ingresar teléfono")
        '
        'PicLogo
        '
        Me.PicLogo.Image = CType(resources.GetObject("PicLogo.Image"), System.Drawing.Image)
        Me.PicLogo.Location = New System.Drawing.Point(6, 52)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(52, 22)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLogo.TabIndex = 156
        Me.PicLogo.TabStop = False
        '
        'btnLimpiar
        '
        Me.btnLimpiar.BackgroundImage = CType(resources.GetObject("btnLimpiar.BackgroundImage"), System.Drawing.Image)
        Me.btnLimpiar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLimpiar.FlatAppearance.BorderSize = 0
        Me.btnLimpiar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLimpiar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLimpiar.ForeColor = System.Drawing.Color.White
        Me.btnLimpiar.Location = New System.Drawing.Point(547, 44)
        Me.btnLimpiar.Name = "btnLimpiar"
        Me.btnLimpiar.Size = New System.Drawing.Size(30, 30)
        Me.btnLimpiar.TabIndex = 161
        Me.ToolTip1.SetToolTip(Me.btnLimpiar, "Limpiar campo teléfono")
        Me.btnLimpiar.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(328, 44)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox1.TabIndex = 188
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Agregar lada internacionsal + código de área.")
        '
        'dtpFec
        '
        Me.dtpFec.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFec.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFec.Location = New System.Drawing.Point(5, 6)
        Me.dtpFec.Name = "dtpFec"
        Me.dtpFec.Size = New System.Drawing.Size(128, 31)
        Me.dtpFec.TabIndex = 159
        Me.dtpFec.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(365, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 15)
        Me.Label3.TabIndex = 160
        Me.Label3.Text = "Teléfono"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator3, Me.RegistrarToolStripButton, Me.AsignarMesasToolStripButton, Me.ToolStripSeparator2, Me.ModificarNomToolStripButton, Me.ModificarPerToolStripButton, Me.ModificarTelToolStripButton, Me.ToolStripSeparator4, Me.ImprimirToolStripButton, Me.ListaDeEsperaToolStripButton, Me.ToolStripSeparator6, Me.WhatsAppToolStripButton1, Me.WhatsAppPruebaToolStripButton1, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(725, 49)
        Me.ToolStrip1.TabIndex = 187
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 49)
        '
        'RegistrarToolStripButton
        '
        Me.RegistrarToolStripButton.Image = CType(resources.GetObject("RegistrarToolStripButton.Image"), System.Drawing.Image)
        Me.RegistrarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RegistrarToolStripButton.Name = "RegistrarToolStripButton"
        Me.RegistrarToolStripButton.Size = New System.Drawing.Size(72, 46)
        Me.RegistrarToolStripButton.Text = "&Registrar"
        Me.RegistrarToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.RegistrarToolStripButton.ToolTipText = "Registrar cliente"
        '
        'AsignarMesasToolStripButton
        '
        Me.AsignarMesasToolStripButton.Image = CType(resources.GetObject("AsignarMesasToolStripButton.Image"), System.Drawing.Image)
        Me.AsignarMesasToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AsignarMesasToolStripButton.Name = "AsignarMesasToolStripButton"
        Me.AsignarMesasToolStripButton.Size = New System.Drawing.Size(48, 46)
        Me.AsignarMesasToolStripButton.Text = "&Mesa"
        Me.AsignarMesasToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.AsignarMesasToolStripButton.ToolTipText = "Asignar o cancelar mesa"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 49)
        '
        'ModificarNomToolStripButton
        '
        Me.ModificarNomToolStripButton.Image = CType(resources.GetObject("ModificarNomToolStripButton.Image"), System.Drawing.Image)
        Me.ModificarNomToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarNomToolStripButton.Name = "ModificarNomToolStripButton"
        Me.ModificarNomToolStripButton.Size = New System.Drawing.Size(68, 46)
        Me.ModificarNomToolStripButton.Text = "&Nombre"
        Me.ModificarNomToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ModificarNomToolStripButton.ToolTipText = "Modificar nombre del cliente"
        '
        'ModificarPerToolStripButton
        '
        Me.ModificarPerToolStripButton.Image = CType(resources.GetObject("ModificarPerToolStripButton.Image"), System.Drawing.Image)
        Me.ModificarPerToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarPerToolStripButton.Name = "ModificarPerToolStripButton"
        Me.ModificarPerToolStripButton.Size = New System.Drawing.Size(70, 46)
        Me.ModificarPerToolStripButton.Text = "&Personas"
        Me.ModificarPerToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ModificarPerToolStripButton.ToolTipText = "Modificar número de personas"
        '
        'ModificarTelToolStripButton
        '
        Me.ModificarTelToolStripButton.Image = CType(resources.GetObject("ModificarTelToolStripButton.Image"), System.Drawing.Image)
        Me.ModificarTelToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModificarTelToolStripButton.Name = "ModificarTelToolStripButton"
        Me.ModificarTelToolStripButton.Size = New System.Drawing.Size(71, 46)
        Me.ModificarTelToolStripButton.Text = "&Teléfono"
        Me.ModificarTelToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ModificarTelToolStripButton.ToolTipText = "Modificar número de teléfono"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 49)
        '
        'ImprimirToolStripButton
        '
        Me.ImprimirToolStripButton.Image = CType(resources.GetObject("ImprimirToolStripButton.Image"), System.Drawing.Image)
        Me.ImprimirToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImprimirToolStripButton.Name = "ImprimirToolStripButton"
        Me.ImprimirToolStripButton.Size = New System.Drawing.Size(70, 46)
        Me.ImprimirToolStripButton.Text = "&Imprimir"
        Me.ImprimirToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ImprimirToolStripButton.ToolTipText = "Imprimir folio"
        '
        'ListaDeEsperaToolStripButton
        '
        Me.ListaDeEsperaToolStripButton.Image = CType(resources.GetObject("ListaDeEsperaToolStripButton.Image"), System.Drawing.Image)
        Me.ListaDeEsperaToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ListaDeEsperaToolStripButton.Name = "ListaDeEsperaToolStripButton"
        Me.ListaDeEsperaToolStripButton.Size = New System.Drawing.Size(57, 46)
        Me.ListaDeEsperaToolStripButton.Text = "&Espera"
        Me.ListaDeEsperaToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ListaDeEsperaToolStripButton.ToolTipText = "Lista de espera"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 49)
        '
        'WhatsAppToolStripButton1
        '
        Me.WhatsAppToolStripButton1.Image = CType(resources.GetObject("WhatsAppToolStripButton1.Image"), System.Drawing.Image)
        Me.WhatsAppToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.WhatsAppToolStripButton1.Name = "WhatsAppToolStripButton1"
        Me.WhatsAppToolStripButton1.Size = New System.Drawing.Size(71, 46)
        Me.WhatsAppToolStripButton1.Text = "&Notificar"
        Me.WhatsAppToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.WhatsAppToolStripButton1.ToolTipText = "Enviar WhatsApp"
        '
        'WhatsAppPruebaToolStripButton1
        '
        Me.WhatsAppPruebaToolStripButton1.Image = CType(resources.GetObject("WhatsAppPruebaToolStripButton1.Image"), System.Drawing.Image)
        Me.WhatsAppPruebaToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.WhatsAppPruebaToolStripButton1.Name = "WhatsAppPruebaToolStripButton1"
        Me.WhatsAppPruebaToolStripButton1.Size = New System.Drawing.Size(59, 46)
        Me.WhatsAppPruebaToolStripButton1.Text = "&Prueba"
        Me.WhatsAppPruebaToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.WhatsAppPruebaToolStripButton1.ToolTipText = "Enviar WhatsApp de prueba"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 49)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.Controls.Add(Me.grdCli)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lblReg)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblPrm)
        Me.Panel1.Location = New System.Drawing.Point(1, 46)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(722, 522)
        Me.Panel1.TabIndex = 189
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.lblVersion)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.lblFecha)
        Me.Panel2.Controls.Add(Me.lblHora)
        Me.Panel2.Controls.Add(Me.btnLimpiar)
        Me.Panel2.Controls.Add(Me.txtTel)
        Me.Panel2.Controls.Add(Me.PicLogo)
        Me.Panel2.Controls.Add(Me.dtpFec)
        Me.Panel2.Location = New System.Drawing.Point(1, 570)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(722, 85)
        Me.Panel2.TabIndex = 190
        '
        'frmLis_MenuPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlText
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(725, 658)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLis_MenuPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LISTA DE ESPERA.   MESAS POR ASIGNAR."
        CType(Me.grdCli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblReg As System.Windows.Forms.Label
    Friend WithEvents grdCli As System.Windows.Forms.DataGridView
    Friend WithEvents lblHora As System.Windows.Forms.Label
    Friend WithEvents lblFecha As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents txtTel As System.Windows.Forms.TextBox
    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblPrm As System.Windows.Forms.Label
    Friend WithEvents dtpFec As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RegistrarToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AsignarMesasToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ImprimirToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ModificarPerToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ModificarNomToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ModificarTelToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ListaDeEsperaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents WhatsAppToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents WhatsAppPruebaToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnLimpiar As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Fol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Per As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Esp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FecR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FecA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Con As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Min As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Asu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Msg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CveLoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Psw As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
