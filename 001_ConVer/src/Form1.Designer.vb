<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.imlToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.tbaPrincipal = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton()
        Me.Inicializar = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.Imprimir = New System.Windows.Forms.ToolBarButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblNomFis = New System.Windows.Forms.Label()
        Me.lblNomCom = New System.Windows.Forms.Label()
        Me.lblLicPc = New System.Windows.Forms.Label()
        Me.lblLicSie = New System.Windows.Forms.Label()
        Me.txtLicPc = New System.Windows.Forms.TextBox()
        Me.txtLicSie = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grdLic = New System.Windows.Forms.DataGrid()
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.lblTot = New System.Windows.Forms.Label()
        Me.ErrorProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle()
        Me.LicSiex = New DataGridTextBoxColumnNoActiveCell()
        Me.LicPcx = New DataGridTextBoxColumnNoActiveCell()
        Me.LicConx = New DataGridTextBoxColumnNoActiveCell()
        Me.NumSisx = New DataGridTextBoxColumnNoActiveCell()
        Me.NomSisx = New DataGridTextBoxColumnNoActiveCell()
        Me.DesSisx = New DataGridTextBoxColumnNoActiveCell()
        Me.VerAutx = New DataGridTextBoxColumnNoActiveCell()
        Me.Fechax = New DataGridTextBoxColumnNoActiveCell()
        Me.AutSpx = New DataGridTextBoxColumnNoActiveCell()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdLic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imlToolBar
        '
        Me.imlToolBar.ImageStream = CType(resources.GetObject("imlToolBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlToolBar.TransparentColor = System.Drawing.Color.Transparent
        Me.imlToolBar.Images.SetKeyName(0, "")
        Me.imlToolBar.Images.SetKeyName(1, "")
        Me.imlToolBar.Images.SetKeyName(2, "")
        Me.imlToolBar.Images.SetKeyName(3, "")
        Me.imlToolBar.Images.SetKeyName(4, "save.ico")
        Me.imlToolBar.Images.SetKeyName(5, "diskette.gif")
        '
        'tbaPrincipal
        '
        Me.tbaPrincipal.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton3, Me.Inicializar, Me.ToolBarButton2, Me.Imprimir})
        Me.tbaPrincipal.DropDownArrows = True
        Me.tbaPrincipal.ImageList = Me.imlToolBar
        Me.tbaPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tbaPrincipal.Name = "tbaPrincipal"
        Me.tbaPrincipal.ShowToolTips = True
        Me.tbaPrincipal.Size = New System.Drawing.Size(675, 28)
        Me.tbaPrincipal.TabIndex = 65
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Inicializar
        '
        Me.Inicializar.ImageIndex = 3
        Me.Inicializar.Name = "Inicializar"
        Me.Inicializar.ToolTipText = "Inicializar"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'Imprimir
        '
        Me.Imprimir.ImageIndex = 1
        Me.Imprimir.Name = "Imprimir"
        Me.Imprimir.ToolTipText = "Imprimir"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblNomFis)
        Me.GroupBox2.Controls.Add(Me.lblNomCom)
        Me.GroupBox2.Controls.Add(Me.lblLicPc)
        Me.GroupBox2.Controls.Add(Me.lblLicSie)
        Me.GroupBox2.Controls.Add(Me.txtLicPc)
        Me.GroupBox2.Controls.Add(Me.txtLicSie)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 34)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(649, 56)
        Me.GroupBox2.TabIndex = 66
        Me.GroupBox2.TabStop = False
        '
        'lblNomFis
        '
        Me.lblNomFis.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNomFis.Location = New System.Drawing.Point(110, 11)
        Me.lblNomFis.Name = "lblNomFis"
        Me.lblNomFis.Size = New System.Drawing.Size(526, 20)
        Me.lblNomFis.TabIndex = 10
        Me.lblNomFis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNomCom
        '
        Me.lblNomCom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNomCom.Location = New System.Drawing.Point(110, 31)
        Me.lblNomCom.Name = "lblNomCom"
        Me.lblNomCom.Size = New System.Drawing.Size(526, 20)
        Me.lblNomCom.TabIndex = 9
        Me.lblNomCom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLicPc
        '
        Me.lblLicPc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLicPc.Location = New System.Drawing.Point(59, 11)
        Me.lblLicPc.Name = "lblLicPc"
        Me.lblLicPc.Size = New System.Drawing.Size(51, 20)
        Me.lblLicPc.TabIndex = 8
        Me.lblLicPc.Text = "LicPc"
        Me.lblLicPc.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblLicSie
        '
        Me.lblLicSie.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLicSie.Location = New System.Drawing.Point(8, 11)
        Me.lblLicSie.Name = "lblLicSie"
        Me.lblLicSie.Size = New System.Drawing.Size(51, 20)
        Me.lblLicSie.TabIndex = 7
        Me.lblLicSie.Text = "LicSie"
        Me.lblLicSie.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtLicPc
        '
        Me.txtLicPc.Location = New System.Drawing.Point(59, 31)
        Me.txtLicPc.MaxLength = 6
        Me.txtLicPc.Name = "txtLicPc"
        Me.txtLicPc.Size = New System.Drawing.Size(51, 20)
        Me.txtLicPc.TabIndex = 1
        '
        'txtLicSie
        '
        Me.txtLicSie.Location = New System.Drawing.Point(8, 31)
        Me.txtLicSie.MaxLength = 6
        Me.txtLicSie.Name = "txtLicSie"
        Me.txtLicSie.Size = New System.Drawing.Size(51, 20)
        Me.txtLicSie.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.grdLic)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(649, 472)
        Me.GroupBox1.TabIndex = 67
        Me.GroupBox1.TabStop = False
        '
        'grdLic
        '
        Me.grdLic.CaptionForeColor = System.Drawing.Color.White
        Me.grdLic.DataMember = ""
        Me.grdLic.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdLic.Location = New System.Drawing.Point(8, 8)
        Me.grdLic.Name = "grdLic"
        Me.grdLic.ReadOnly = True
        Me.grdLic.Size = New System.Drawing.Size(628, 458)
        Me.grdLic.TabIndex = 57
        Me.grdLic.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'PicLogo
        '
        Me.PicLogo.Image = CType(resources.GetObject("PicLogo.Image"), System.Drawing.Image)
        Me.PicLogo.Location = New System.Drawing.Point(20, 588)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(96, 32)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicLogo.TabIndex = 68
        Me.PicLogo.TabStop = False
        '
        'lblTot
        '
        Me.lblTot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTot.Location = New System.Drawing.Point(598, 571)
        Me.lblTot.Name = "lblTot"
        Me.lblTot.Size = New System.Drawing.Size(50, 17)
        Me.lblTot.TabIndex = 69
        Me.lblTot.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ErrorProv
        '
        Me.ErrorProv.ContainerControl = Me
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.grdLic
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.LicSiex, Me.LicPcx, Me.LicConx, Me.NumSisx, Me.NomSisx, Me.DesSisx, Me.VerAutx, Me.Fechax, Me.AutSpx})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "tabLic"
        Me.DataGridTableStyle1.ReadOnly = True
        '
        'LicSiex
        '
        Me.LicSiex.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.LicSiex.Format = ""
        Me.LicSiex.FormatInfo = Nothing
        Me.LicSiex.HeaderText = "LicSie"
        Me.LicSiex.MappingName = "aLicSie"
        Me.LicSiex.NullText = ""
        Me.LicSiex.ReadOnly = True
        Me.LicSiex.Width = 50
        '
        'LicPcx
        '
        Me.LicPcx.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.LicPcx.Format = ""
        Me.LicPcx.FormatInfo = Nothing
        Me.LicPcx.HeaderText = "LicPc"
        Me.LicPcx.MappingName = "aLicPc"
        Me.LicPcx.NullText = ""
        Me.LicPcx.ReadOnly = True
        Me.LicPcx.Width = 50
        '
        'LicConx
        '
        Me.LicConx.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.LicConx.Format = ""
        Me.LicConx.FormatInfo = Nothing
        Me.LicConx.HeaderText = "LicCon"
        Me.LicConx.MappingName = "aLicCon"
        Me.LicConx.NullText = ""
        Me.LicConx.ReadOnly = True
        Me.LicConx.Width = 50
        '
        'NumSisx
        '
        Me.NumSisx.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumSisx.Format = ""
        Me.NumSisx.FormatInfo = Nothing
        Me.NumSisx.HeaderText = "Sis"
        Me.NumSisx.MappingName = "aNumSis"
        Me.NumSisx.NullText = ""
        Me.NumSisx.ReadOnly = True
        Me.NumSisx.Width = 30
        '
        'NomSisx
        '
        Me.NomSisx.Format = ""
        Me.NomSisx.FormatInfo = Nothing
        Me.NomSisx.HeaderText = "Sft"
        Me.NomSisx.MappingName = "aNomSis"
        Me.NomSisx.NullText = ""
        Me.NomSisx.ReadOnly = True
        Me.NomSisx.Width = 40
        '
        'DesSisx
        '
        Me.DesSisx.Format = ""
        Me.DesSisx.FormatInfo = Nothing
        Me.DesSisx.HeaderText = "Nombre del proyecto"
        Me.DesSisx.MappingName = "aDesSis"
        Me.DesSisx.NullText = ""
        Me.DesSisx.ReadOnly = True
        Me.DesSisx.Width = 177
        '
        'VerAutx
        '
        Me.VerAutx.Format = ""
        Me.VerAutx.FormatInfo = Nothing
        Me.VerAutx.HeaderText = "Versión"
        Me.VerAutx.MappingName = "aVerAut"
        Me.VerAutx.NullText = ""
        Me.VerAutx.ReadOnly = True
        Me.VerAutx.Width = 70
        '
        'Fechax
        '
        Me.Fechax.Format = ""
        Me.Fechax.FormatInfo = Nothing
        Me.Fechax.HeaderText = "Fecha"
        Me.Fechax.MappingName = "aFecAut"
        Me.Fechax.NullText = ""
        Me.Fechax.ReadOnly = True
        Me.Fechax.Width = 70
        '
        'AutSpx
        '
        Me.AutSpx.Format = ""
        Me.AutSpx.FormatInfo = Nothing
        Me.AutSpx.HeaderText = "Sta"
        Me.AutSpx.MappingName = "aAutsp"
        Me.AutSpx.NullText = ""
        Me.AutSpx.ReadOnly = True
        Me.AutSpx.Width = 34
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(675, 631)
        Me.Controls.Add(Me.lblTot)
        Me.Controls.Add(Me.PicLogo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.tbaPrincipal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Grupo Ejemplo  -  Consultar versiones de software"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.grdLic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents imlToolBar As System.Windows.Forms.ImageList
    Friend WithEvents tbaPrincipal As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Inicializar As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Imprimir As System.Windows.Forms.ToolBarButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblNomFis As System.Windows.Forms.Label
    Friend WithEvents lblNomCom As System.Windows.Forms.Label
    Friend WithEvents lblLicPc As System.Windows.Forms.Label
    Friend WithEvents lblLicSie As System.Windows.Forms.Label
    Friend WithEvents txtLicPc As System.Windows.Forms.TextBox
    Friend WithEvents txtLicSie As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grdLic As System.Windows.Forms.DataGrid
    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblTot As System.Windows.Forms.Label
    Friend WithEvents ErrorProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents LicSiex As ConVer.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents LicPcx As ConVer.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents LicConx As ConVer.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents NumSisx As ConVer.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents NomSisx As ConVer.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents DesSisx As ConVer.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents VerAutx As ConVer.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents Fechax As ConVer.DataGridTextBoxColumnNoActiveCell
    Friend WithEvents AutSpx As ConVer.DataGridTextBoxColumnNoActiveCell
End Class
