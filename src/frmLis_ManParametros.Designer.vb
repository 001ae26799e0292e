<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLis_ManParametros
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLis_ManParametros))
        Me.txtRuta = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkTipImp = New System.Windows.Forms.CheckBox
        Me.chkNoImp = New System.Windows.Forms.CheckBox
        Me.chkImpFol = New System.Windows.Forms.CheckBox
        Me.chkExhNot = New System.Windows.Forms.CheckBox
        Me.PicLogo = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtEmp = New System.Windows.Forms.TextBox
        Me.cmsConTab = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ConsultarTablerosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.imlToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.ErrorProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtAsunto = New System.Windows.Forms.TextBox
        Me.txtMensaje = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtCveLoc = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtPsw = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.GuardarToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ListaDeEsperaToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.BorrarToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.GroupBox2.SuspendLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsConTab.SuspendLayout()
        CType(Me.ErrorProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtRuta
        '
        Me.txtRuta.Location = New System.Drawing.Point(103, 24)
        Me.txtRuta.MaxLength = 80
        Me.txtRuta.Name = "txtRuta"
        Me.txtRuta.Size = New System.Drawing.Size(250, 20)
        Me.txtRuta.TabIndex = 53
        Me.txtRuta.Text = "caja01.example\Caja"
        Me.ToolTip1.SetToolTip(Me.txtRuta, "Ruta de la impresora")
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox2.Controls.Add(Me.chkTipImp)
        Me.GroupBox2.Controls.Add(Me.chkNoImp)
        Me.GroupBox2.Controls.Add(Me.chkImpFol)
        Me.GroupBox2.Controls.Add(Me.chkExhNot)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 172)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(350, 92)
        Me.GroupBox2.TabIndex = 49
        Me.GroupBox2.TabStop = False
        '
        'chkTipImp
        '
        Me.chkTipImp.AutoSize = True
        Me.chkTipImp.Location = New System.Drawing.Point(6, 69)
        Me.chkTipImp.Name = "chkTipImp"
        Me.chkTipImp.Size = New System.Drawing.Size(161, 17)
        Me.chkTipImp.TabIndex = 3
        Me.chkTipImp.Text = "Impresor: 0=Ticket  1=Laser."
        Me.ToolTip1.SetToolTip(Me.chkTipImp, "Tipo de impresor Impresor: 0=Ticket  1=Laser.")
        Me.chkTipImp.UseVisualStyleBackColor = True
        '
        'chkNoImp
        '
        Me.chkNoImp.AutoSize = True
        Me.chkNoImp.Location = New System.Drawing.Point(6, 53)
        Me.chkNoImp.Name = "chkNoImp"
        Me.chkNoImp.Size = New System.Drawing.Size(140, 17)
        Me.chkNoImp.TabIndex = 2
        Me.chkNoImp.Text = "No Imprimir Folio manual"
        Me.ToolTip1.SetToolTip(Me.chkNoImp, "No Imprimir Folio manual")
        Me.chkNoImp.UseVisualStyleBackColor = True
        '
        'chkImpFol
        '
        Me.chkImpFol.AutoSize = True
        Me.chkImpFol.Location = New System.Drawing.Point(6, 36)
        Me.chkImpFol.Name = "chkImpFol"
        Me.chkImpFol.Size = New System.Drawing.Size(171, 17)
        Me.chkImpFol.TabIndex = 1
        Me.chkImpFol.Text = "Imprimir Folio al registrar cliente"
        Me.ToolTip1.SetToolTip(Me.chkImpFol, "Imprimir Folio al registrar cliente")
        Me.chkImpFol.UseVisualStyleBackColor = True
        '
        'chkExhNot
        '
        Me.chkExhNot.AutoSize = True
        Me.chkExhNot.Location = New System.Drawing.Point(6, 19)
        Me.chkExhNot.Name = "chkExhNot"
        Me.chkExhNot.Size = New System.Drawing.Size(134, 17)
        Me.chkExhNot.TabIndex = 0
        Me.chkExhNot.Text = "Exhibir sólo en pantalla"
        Me.ToolTip1.SetToolTip(Me.chkExhNot, "Exhibir folio antes de imprimir")
        Me.chkExhNot.UseVisualStyleBackColor = True
        '
        'PicLogo
        '
        Me.PicLogo.Image = CType(resources.GetObject("PicLogo.Image"), System.Drawing.Image)
        Me.PicLogo.Location = New System.Drawing.Point(8, 324)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(52, 22)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLogo.TabIndex = 160
        Me.PicLogo.TabStop = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Ruta de impresora"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label2, "Ruta de impresora de notas Ejem: caja01.example\Caja")
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Empresa"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEmp
        '
        Me.txtEmp.Location = New System.Drawing.Point(103, 4)
        Me.txtEmp.MaxLength = 80
        Me.txtEmp.Name = "txtEmp"
        Me.txtEmp.Size = New System.Drawing.Size(250, 20)
        Me.txtEmp.TabIndex = 0
        Me.txtEmp.Text = "EMPRESA DEMO"
        Me.ToolTip1.SetToolTip(Me.txtEmp, "Nombre de empresa")
        '
        'cmsConTab
        '
        Me.cmsConTab.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConsultarTablerosToolStripMenuItem})
        Me.cmsConTab.Name = "cmsConTab"
        Me.cmsConTab.Size = New System.Drawing.Size(173, 26)
        '
        'ConsultarTablerosToolStripMenuItem
        '
        Me.ConsultarTablerosToolStripMenuItem.Name = "ConsultarTablerosToolStripMenuItem"
        Me.ConsultarTablerosToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.ConsultarTablerosToolStripMenuItem.Text = "&Consultar Tableros"
        '
        'imlToolBar
        '
        Me.imlToolBar.ImageStream = CType(resources.GetObject("imlToolBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlToolBar.TransparentColor = System.Drawing.Color.Transparent
        Me.imlToolBar.Images.SetKeyName(0, "")
        Me.imlToolBar.Images.SetKeyName(1, "")
        Me.imlToolBar.Images.SetKeyName(2, "")
        Me.imlToolBar.Images.SetKeyName(3, "")
        Me.imlToolBar.Images.SetKeyName(4, "REFRESH.ICO")
        Me.imlToolBar.Images.SetKeyName(5, "Provider.ico")
        Me.imlToolBar.Images.SetKeyName(6, "UPDATE.ICO")
        Me.imlToolBar.Images.SetKeyName(7, "listview.gif")
        '
        'ErrorProv
        '
        Me.ErrorProv.ContainerControl = Me
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipTitle = "Número de envíos por cuenta (en comanda)"
        '
        'txtAsunto
        '
        Me.txtAsunto.Location = New System.Drawing.Point(103, 46)
        Me.txtAsunto.MaxLength = 80
        Me.txtAsunto.Name = "txtAsunto"
        Me.txtAsunto.Size = New System.Drawing.Size(250, 20)
        Me.txtAsunto.TabIndex = 164
        Me.txtAsunto.Text = "Su mesa está lista."
        Me.ToolTip1.SetToolTip(Me.txtAsunto, "Nombre de empresa")
        '
        'txtMensaje
        '
        Me.txtMensaje.Location = New System.Drawing.Point(103, 68)
        Me.txtMensaje.MaxLength = 80
        Me.txtMensaje.Name = "txtMensaje"
        Me.txtMensaje.Size = New System.Drawing.Size(250, 20)
        Me.txtMensaje.TabIndex = 165
        Me.txtMensaje.Text = "Agradecemos su visita."
        Me.ToolTip1.SetToolTip(Me.txtMensaje, "Nombre de empresa")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(32, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 166
        Me.Label4.Text = "Asunto"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label4, "Ruta de impresora de notas Ejem: caja01.example\Caja")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(32, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 167
        Me.Label5.Text = "Mensaje"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label5, "Ruta de impresora de notas Ejem: caja01.example\Caja")
        '
        'txtCveLoc
        '
        Me.txtCveLoc.Location = New System.Drawing.Point(101, 90)
        Me.txtCveLoc.MaxLength = 6
        Me.txtCveLoc.Name = "txtCveLoc"
        Me.txtCveLoc.Size = New System.Drawing.Size(250, 20)
        Me.txtCveLoc.TabIndex = 170
        Me.txtCveLoc.Text = "521686"
        Me.ToolTip1.SetToolTip(Me.txtCveLoc, "Teléfono local. Lada internacional + código de área")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(32, 93)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 171
        Me.Label6.Text = "Tel local"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label6, "Lada internacional + codigo ciudad")
        '
        'txtPsw
        '
        Me.txtPsw.Location = New System.Drawing.Point(101, 110)
        Me.txtPsw.MaxLength = 10
        Me.txtPsw.Name = "txtPsw"
        Me.txtPsw.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPsw.Size = New System.Drawing.Size(250, 20)
        Me.txtPsw.TabIndex = 173
        Me.txtPsw.Text = "1234"
        Me.ToolTip1.SetToolTip(Me.txtPsw, "Teléfono local. Lada internacional + código de área")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.PicLogo)
        Me.Panel1.Location = New System.Drawing.Point(1, 47)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(382, 363)
        Me.Panel1.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.txtPsw)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.PictureBox3)
        Me.Panel2.Controls.Add(Me.txtEmp)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.txtCveLoc)
        Me.Panel2.Controls.Add(Me.txtRuta)
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Controls.Add(Me.txtAsunto)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.txtMensaje)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Location = New System.Drawing.Point(8, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(364, 278)
        Me.Panel2.TabIndex = 174
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 174
        Me.Label3.Text = "Contraseña"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = CType(resources.GetObject("PictureBox3.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(6, 90)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox3.TabIndex = 172
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(6, 68)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox2.TabIndex = 169
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(6, 46)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.TabIndex = 168
        Me.PictureBox1.TabStop = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GuardarToolStripButton, Me.ListaDeEsperaToolStripButton, Me.BorrarToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(384, 49)
        Me.ToolStrip1.TabIndex = 174
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'GuardarToolStripButton
        '
        Me.GuardarToolStripButton.Image = CType(resources.GetObject("GuardarToolStripButton.Image"), System.Drawing.Image)
        Me.GuardarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GuardarToolStripButton.Name = "GuardarToolStripButton"
        Me.GuardarToolStripButton.Size = New System.Drawing.Size(66, 46)
        Me.GuardarToolStripButton.Text = "&Guardar"
        Me.GuardarToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ListaDeEsperaToolStripButton
        '
        Me.ListaDeEsperaToolStripButton.Image = CType(resources.GetObject("ListaDeEsperaToolStripButton.Image"), System.Drawing.Image)
        Me.ListaDeEsperaToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ListaDeEsperaToolStripButton.Name = "ListaDeEsperaToolStripButton"
        Me.ListaDeEsperaToolStripButton.Size = New System.Drawing.Size(57, 46)
        Me.ListaDeEsperaToolStripButton.Text = "&Espera"
        Me.ListaDeEsperaToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ListaDeEsperaToolStripButton.ToolTipText = "Consultar lista de espera"
        '
        'BorrarToolStripButton1
        '
        Me.BorrarToolStripButton1.Image = CType(resources.GetObject("BorrarToolStripButton1.Image"), System.Drawing.Image)
        Me.BorrarToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BorrarToolStripButton1.Name = "BorrarToolStripButton1"
        Me.BorrarToolStripButton1.Size = New System.Drawing.Size(54, 46)
        Me.BorrarToolStripButton1.Text = "&Borrar"
        Me.BorrarToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BorrarToolStripButton1.ToolTipText = "Borrar años anteriores."
        '
        'frmLis_ManParametros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlText
        Me.ClientSize = New System.Drawing.Size(384, 412)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLis_ManParametros"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PARAMETROS"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsConTab.ResumeLayout(False)
        CType(Me.ErrorProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imlToolBar As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtEmp As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkExhNot As System.Windows.Forms.CheckBox
    Friend WithEvents ErrorProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents cmsConTab As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ConsultarTablerosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtRuta As System.Windows.Forms.TextBox
    Friend WithEvents chkImpFol As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoImp As System.Windows.Forms.CheckBox
    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMensaje As System.Windows.Forms.TextBox
    Friend WithEvents txtAsunto As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCveLoc As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPsw As System.Windows.Forms.TextBox
    Friend WithEvents chkTipImp As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents GuardarToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ListaDeEsperaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BorrarToolStripButton1 As System.Windows.Forms.ToolStripButton
End Class
