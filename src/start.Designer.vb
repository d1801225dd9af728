<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class start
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
        Me.datei = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Status = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.seiten = New System.Windows.Forms.TextBox()
        Me.format_unterschiedlich = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Ckb_encrypted = New System.Windows.Forms.CheckBox()
        Me.chk_FullPermissions = New System.Windows.Forms.CheckBox()
        Me.meta_Creator = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.version = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.cert_pfx = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cert_pwd = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cert_visible = New System.Windows.Forms.CheckBox()
        Me.Reason = New System.Windows.Forms.Label()
        Me.cert_reason = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Cert_contact = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Cert_Location = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cert_x = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cert_y = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cert_height = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cert_width = New System.Windows.Forms.TextBox()
        Me.Author = New System.Windows.Forms.Label()
        Me.meta_author = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.meta_title = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.meta_subject = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.meta_keywords = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cert_image = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.meta_producer = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Panel = New System.Windows.Forms.Panel()
        Me.Panel_label = New System.Windows.Forms.Label()
        Me.panel_PictureBox = New System.Windows.Forms.PictureBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.page_top = New System.Windows.Forms.TextBox()
        Me.page_bottom = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.page_right = New System.Windows.Forms.TextBox()
        Me.page_left = New System.Windows.Forms.TextBox()
        Me.crop_rotation = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.crop_top = New System.Windows.Forms.TextBox()
        Me.crop_bottom = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.crop_right = New System.Windows.Forms.TextBox()
        Me.crop_left = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.crop_height = New System.Windows.Forms.TextBox()
        Me.crop_width = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.page_height = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.page_width = New System.Windows.Forms.TextBox()
        Me.seite = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.format = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.format_crop = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Rotation = New System.Windows.Forms.TextBox()
        Me.crop_top_mm = New System.Windows.Forms.TextBox()
        Me.crop_bottom_mm = New System.Windows.Forms.TextBox()
        Me.crop_right_mm = New System.Windows.Forms.TextBox()
        Me.crop_left_mm = New System.Windows.Forms.TextBox()
        Me.crop_height_mm = New System.Windows.Forms.TextBox()
        Me.crop_width_mm = New System.Windows.Forms.TextBox()
        Me.page_top_mm = New System.Windows.Forms.TextBox()
        Me.page_bottom_mm = New System.Windows.Forms.TextBox()
        Me.page_right_mm = New System.Windows.Forms.TextBox()
        Me.page_left_mm = New System.Windows.Forms.TextBox()
        Me.page_height_mm = New System.Windows.Forms.TextBox()
        Me.page_width_mm = New System.Windows.Forms.TextBox()
        Me.page_height_Rotation_mm = New System.Windows.Forms.TextBox()
        Me.page_width_Rotation_mm = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.page_height_rotation = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.page_width_rotation = New System.Windows.Forms.TextBox()
        Me.crop_rechts_mm = New System.Windows.Forms.TextBox()
        Me.crop_unten_mm = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.crop_links_mm = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.crop_oben_mm = New System.Windows.Forms.TextBox()
        Me.Vorschau = New System.Windows.Forms.PictureBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.reSize_quer = New System.Windows.Forms.RadioButton()
        Me.ReSize_hoch = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Resize_A3 = New System.Windows.Forms.RadioButton()
        Me.ReSize_A4 = New System.Windows.Forms.RadioButton()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.anpassen_UZS = New System.Windows.Forms.RadioButton()
        Me.anpassen_nicht = New System.Windows.Forms.RadioButton()
        Me.anpassen_gegen_UZS = New System.Windows.Forms.RadioButton()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.DataGridView_seiten = New System.Windows.Forms.DataGridView()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.seiten_formate_combo = New System.Windows.Forms.ComboBox()
        Me.seiten_formate_einzeln = New System.Windows.Forms.RadioButton()
        Me.seiten_format_alle = New System.Windows.Forms.RadioButton()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.pdf_merge_DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.merge_ausgabe = New System.Windows.Forms.TextBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dateiname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Entfernen = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.resize_Format_y = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.resize_Format_x = New System.Windows.Forms.TextBox()
        Me.ReSize_A0 = New System.Windows.Forms.RadioButton()
        Me.ReSize_A1 = New System.Windows.Forms.RadioButton()
        Me.resize_eigenes_format = New System.Windows.Forms.RadioButton()
        Me.ReSize_A5 = New System.Windows.Forms.RadioButton()
        Me.ReSize_A2 = New System.Windows.Forms.RadioButton()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Split_pages = New System.Windows.Forms.TextBox()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.stamp_image = New System.Windows.Forms.TextBox()
        Me.stamp_image_x = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.stamp_image_y = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.stamp_pages_ckb = New System.Windows.Forms.RadioButton()
        Me.stamp_all_pages = New System.Windows.Forms.RadioButton()
        Me.stamp_page = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.stamper_under = New System.Windows.Forms.RadioButton()
        Me.stamper_over = New System.Windows.Forms.RadioButton()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.stamper_text_x = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.stamper_text_y = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.stamper_text = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.stamper_text_size = New System.Windows.Forms.NumericUpDown()
        Me.stamper_text_font = New System.Windows.Forms.ComboBox()
        Me.stamper_rectangle_width = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.stamper_rectangle_height = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.stamper_rectangle_x = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.stamper_rectangle_y = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.stamper_rectangle = New System.Windows.Forms.CheckBox()
        Me.stamper_text_color_btn = New System.Windows.Forms.Button()
        Me.stamper_rectangle_color_btn = New System.Windows.Forms.Button()
        Me.stamper_rectangle_color = New System.Windows.Forms.Panel()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.stamper_text_color = New System.Windows.Forms.Panel()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.resize_prozent = New System.Windows.Forms.RadioButton()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.resize_prozent_value = New System.Windows.Forms.TextBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.DataGridView_drehen = New System.Windows.Forms.DataGridView()
        Me.Drehen_alle = New System.Windows.Forms.ComboBox()
        Me.btn_drehen = New System.Windows.Forms.Button()
        Me.Drehen_alle_text = New System.Windows.Forms.Label()
        Me.ID_drehen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Seite_drehen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Format_drehen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.drehen = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.stamp_image_x_ScalePercent = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.stamp_image_y_ScalePercent = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Version_lbl = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.border_mm = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.Panel.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.panel_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Vorschau, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView_seiten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pdf_merge_DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stamper_text_size, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView_drehen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'datei
        '
        Me.datei.Location = New System.Drawing.Point(12, 14)
        Me.datei.Name = "datei"
        Me.datei.Size = New System.Drawing.Size(770, 20)
        Me.datei.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Image = Global.pdf_info.My.Resources.Resources.documents
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(788, 11)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 26)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Datei..."
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Location = New System.Drawing.Point(12, 44)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(876, 540)
        Me.TabControl1.TabIndex = 2
        '
        'Panel
        '
        Me.Panel.Controls.Add(Me.panel_PictureBox)
        Me.Panel.Controls.Add(Me.Panel_label)
        Me.Panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel.Location = New System.Drawing.Point(12, 44)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(876, 540)
        Me.Panel.TabIndex = 3
        Me.Panel.Visible = False
        '
        'Panel_label
        '
        Me.Panel_label.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_label.Name = "Panel_label"
        Me.Panel_label.Size = New System.Drawing.Size(874, 22)
        Me.Panel_label.TabIndex = 0
        Me.Panel_label.Text = ""
        Me.Panel_label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panel_PictureBox
        '
        Me.panel_PictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel_PictureBox.Name = "panel_PictureBox"
        Me.panel_PictureBox.Size = New System.Drawing.Size(874, 516)
        Me.panel_PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.panel_PictureBox.TabIndex = 1
        Me.panel_PictureBox.TabStop = False
        '
        'Status
        '
        Me.Status.Location = New System.Drawing.Point(12, 592)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(690, 20)
        Me.Status.TabIndex = 4
        Me.Status.Text = ""
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(720, 594)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(53, 13)
        Me.LinkLabel1.TabIndex = 5
        Me.LinkLabel1.Text = "PDF Info"
        '
        'Version_lbl
        '
        Me.Version_lbl.AutoSize = True
        Me.Version_lbl.Location = New System.Drawing.Point(820, 594)
        Me.Version_lbl.Name = "Version_lbl"
        Me.Version_lbl.Size = New System.Drawing.Size(28, 13)
        Me.Version_lbl.TabIndex = 6
        Me.Version_lbl.Text = "0.00"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button13)
        Me.TabPage1.Controls.Add(Me.Label46)
        Me.TabPage1.Controls.Add(Me.Button7)
        Me.TabPage1.Controls.Add(Me.Button6)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.meta_keywords)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.meta_subject)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.meta_title)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.meta_author)
        Me.TabPage1.Controls.Add(Me.Author)
        Me.TabPage1.Controls.Add(Me.meta_producer)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.meta_Creator)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.chk_FullPermissions)
        Me.TabPage1.Controls.Add(Me.Ckb_encrypted)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.version)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.format_unterschiedlich)
        Me.TabPage1.Controls.Add(Me.seiten)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(868, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Info"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button9)
        Me.TabPage2.Controls.Add(Me.Vorschau)
        Me.TabPage2.Controls.Add(Me.crop_rechts_mm)
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.TabPage2.Controls.Add(Me.crop_links_mm)
        Me.TabPage2.Controls.Add(Me.Label38)
        Me.TabPage2.Controls.Add(Me.crop_unten_mm)
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.TabPage2.Controls.Add(Me.crop_oben_mm)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.Label42)
        Me.TabPage2.Controls.Add(Me.crop_rotation)
        Me.TabPage2.Controls.Add(Me.Label43)
        Me.TabPage2.Controls.Add(Me.crop_bottom_mm)
        Me.TabPage2.Controls.Add(Me.crop_bottom)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.crop_top_mm)
        Me.TabPage2.Controls.Add(Me.crop_top)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.crop_right_mm)
        Me.TabPage2.Controls.Add(Me.crop_right)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.crop_left_mm)
        Me.TabPage2.Controls.Add(Me.crop_left)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.crop_height_mm)
        Me.TabPage2.Controls.Add(Me.crop_height)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.crop_width_mm)
        Me.TabPage2.Controls.Add(Me.crop_width)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.page_bottom_mm)
        Me.TabPage2.Controls.Add(Me.page_bottom)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.page_top_mm)
        Me.TabPage2.Controls.Add(Me.page_top)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.page_right_mm)
        Me.TabPage2.Controls.Add(Me.page_right)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.page_left_mm)
        Me.TabPage2.Controls.Add(Me.page_left)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.page_height_Rotation_mm)
        Me.TabPage2.Controls.Add(Me.page_height_rotation)
        Me.TabPage2.Controls.Add(Me.Label39)
        Me.TabPage2.Controls.Add(Me.page_width_Rotation_mm)
        Me.TabPage2.Controls.Add(Me.page_width_rotation)
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.TabPage2.Controls.Add(Me.page_height_mm)
        Me.TabPage2.Controls.Add(Me.page_height)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.page_width_mm)
        Me.TabPage2.Controls.Add(Me.page_width)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.Label41)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.Rotation)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.format_crop)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.format)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.seite)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(868, 514)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Seite"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Button14)
        Me.TabPage5.Controls.Add(Me.Split_pages)
        Me.TabPage5.Controls.Add(Me.Label49)
        Me.TabPage5.Controls.Add(Me.Label50)
        Me.TabPage5.Controls.Add(Me.DataGridView_seiten)
        Me.TabPage5.Controls.Add(Me.GroupBox4)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(868, 514)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "Seiten"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Button8)
        Me.TabPage4.Controls.Add(Me.border_mm)
        Me.TabPage4.Controls.Add(Me.Label69)
        Me.TabPage4.Controls.Add(Me.GroupBox3)
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Controls.Add(Me.GroupBox1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(868, 514)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Format"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.btn_drehen)
        Me.TabPage8.Controls.Add(Me.DataGridView_drehen)
        Me.TabPage8.Controls.Add(Me.Drehen_alle)
        Me.TabPage8.Controls.Add(Me.Drehen_alle_text)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(868, 514)
        Me.TabPage8.TabIndex = 4
        Me.TabPage8.Text = "Drehen"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Button11)
        Me.TabPage6.Controls.Add(Me.Button12)
        Me.TabPage6.Controls.Add(Me.merge_ausgabe)
        Me.TabPage6.Controls.Add(Me.Label45)
        Me.TabPage6.Controls.Add(Me.Button10)
        Me.TabPage6.Controls.Add(Me.pdf_merge_DataGridView1)
        Me.TabPage6.Controls.Add(Me.Label44)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(868, 514)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Zusammenführen"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Button3)
        Me.TabPage3.Controls.Add(Me.Button5)
        Me.TabPage3.Controls.Add(Me.Button4)
        Me.TabPage3.Controls.Add(Me.cert_image)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.cert_height)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.cert_width)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.cert_y)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.cert_x)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.cert_visible)
        Me.TabPage3.Controls.Add(Me.Cert_Location)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.Cert_contact)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.cert_reason)
        Me.TabPage3.Controls.Add(Me.Reason)
        Me.TabPage3.Controls.Add(Me.cert_pwd)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.cert_pfx)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(868, 514)
        Me.TabPage3.TabIndex = 6
        Me.TabPage3.Text = "Signieren"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Button15)
        Me.TabPage7.Controls.Add(Me.Label59)
        Me.TabPage7.Controls.Add(Me.GroupBox6)
        Me.TabPage7.Controls.Add(Me.GroupBox5)
        Me.TabPage7.Controls.Add(Me.stamper_rectangle_color_btn)
        Me.TabPage7.Controls.Add(Me.stamper_rectangle_color)
        Me.TabPage7.Controls.Add(Me.Label64)
        Me.TabPage7.Controls.Add(Me.stamper_rectangle_height)
        Me.TabPage7.Controls.Add(Me.Label63)
        Me.TabPage7.Controls.Add(Me.stamper_rectangle_width)
        Me.TabPage7.Controls.Add(Me.Label62)
        Me.TabPage7.Controls.Add(Me.stamper_rectangle_y)
        Me.TabPage7.Controls.Add(Me.Label61)
        Me.TabPage7.Controls.Add(Me.stamper_rectangle_x)
        Me.TabPage7.Controls.Add(Me.Label60)
        Me.TabPage7.Controls.Add(Me.stamper_rectangle)
        Me.TabPage7.Controls.Add(Me.stamper_text_color_btn)
        Me.TabPage7.Controls.Add(Me.stamper_text_color)
        Me.TabPage7.Controls.Add(Me.Label65)
        Me.TabPage7.Controls.Add(Me.stamper_text_size)
        Me.TabPage7.Controls.Add(Me.Label58)
        Me.TabPage7.Controls.Add(Me.stamper_text_font)
        Me.TabPage7.Controls.Add(Me.Label56)
        Me.TabPage7.Controls.Add(Me.stamper_text_y)
        Me.TabPage7.Controls.Add(Me.Label54)
        Me.TabPage7.Controls.Add(Me.stamper_text_x)
        Me.TabPage7.Controls.Add(Me.Label57)
        Me.TabPage7.Controls.Add(Me.stamper_text)
        Me.TabPage7.Controls.Add(Me.Label55)
        Me.TabPage7.Controls.Add(Me.stamp_image_y_ScalePercent)
        Me.TabPage7.Controls.Add(Me.Label68)
        Me.TabPage7.Controls.Add(Me.stamp_image_x_ScalePercent)
        Me.TabPage7.Controls.Add(Me.Label67)
        Me.TabPage7.Controls.Add(Me.stamp_image_y)
        Me.TabPage7.Controls.Add(Me.Label53)
        Me.TabPage7.Controls.Add(Me.stamp_image_x)
        Me.TabPage7.Controls.Add(Me.Label52)
        Me.TabPage7.Controls.Add(Me.Button16)
        Me.TabPage7.Controls.Add(Me.stamp_image)
        Me.TabPage7.Controls.Add(Me.Label51)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(868, 514)
        Me.TabPage7.TabIndex = 7
        Me.TabPage7.Text = "Manipulieren"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Seiten:"
        '
        'seiten
        '
        Me.seiten.Location = New System.Drawing.Point(130, 18)
        Me.seiten.Name = "seiten"
        Me.seiten.ReadOnly = True
        Me.seiten.Size = New System.Drawing.Size(60, 20)
        Me.seiten.TabIndex = 1
        '
        'format_unterschiedlich
        '
        Me.format_unterschiedlich.AutoCheck = False
        Me.format_unterschiedlich.AutoSize = True
        Me.format_unterschiedlich.Location = New System.Drawing.Point(210, 19)
        Me.format_unterschiedlich.Name = "format_unterschiedlich"
        Me.format_unterschiedlich.Size = New System.Drawing.Size(204, 17)
        Me.format_unterschiedlich.TabIndex = 2
        Me.format_unterschiedlich.Text = "Seitenformate unterschiedlich"
        Me.format_unterschiedlich.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "PDF-Version:"
        '
        'version
        '
        Me.version.Location = New System.Drawing.Point(130, 46)
        Me.version.Name = "version"
        Me.version.ReadOnly = True
        Me.version.Size = New System.Drawing.Size(60, 20)
        Me.version.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 77)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Sicherheit:"
        '
        'Ckb_encrypted
        '
        Me.Ckb_encrypted.AutoCheck = False
        Me.Ckb_encrypted.AutoSize = True
        Me.Ckb_encrypted.Location = New System.Drawing.Point(130, 75)
        Me.Ckb_encrypted.Name = "Ckb_encrypted"
        Me.Ckb_encrypted.Size = New System.Drawing.Size(103, 17)
        Me.Ckb_encrypted.TabIndex = 6
        Me.Ckb_encrypted.Text = "verschlüsselt"
        Me.Ckb_encrypted.UseVisualStyleBackColor = True
        '
        'chk_FullPermissions
        '
        Me.chk_FullPermissions.AutoCheck = False
        Me.chk_FullPermissions.AutoSize = True
        Me.chk_FullPermissions.Location = New System.Drawing.Point(260, 75)
        Me.chk_FullPermissions.Name = "chk_FullPermissions"
        Me.chk_FullPermissions.Size = New System.Drawing.Size(141, 17)
        Me.chk_FullPermissions.TabIndex = 7
        Me.chk_FullPermissions.Text = "alle Berechtigungen"
        Me.chk_FullPermissions.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 105)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Creator:"
        '
        'meta_Creator
        '
        Me.meta_Creator.Location = New System.Drawing.Point(130, 102)
        Me.meta_Creator.Name = "meta_Creator"
        Me.meta_Creator.ReadOnly = True
        Me.meta_Creator.Size = New System.Drawing.Size(320, 20)
        Me.meta_Creator.TabIndex = 9
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(15, 133)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 13)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "Producer:"
        '
        'meta_producer
        '
        Me.meta_producer.Location = New System.Drawing.Point(130, 130)
        Me.meta_producer.Name = "meta_producer"
        Me.meta_producer.ReadOnly = True
        Me.meta_producer.Size = New System.Drawing.Size(320, 20)
        Me.meta_producer.TabIndex = 11
        '
        'Author
        '
        Me.Author.AutoSize = True
        Me.Author.Location = New System.Drawing.Point(15, 161)
        Me.Author.Name = "Author"
        Me.Author.Size = New System.Drawing.Size(40, 13)
        Me.Author.TabIndex = 12
        Me.Author.Text = "Autor:"
        '
        'meta_author
        '
        Me.meta_author.Location = New System.Drawing.Point(130, 158)
        Me.meta_author.Name = "meta_author"
        Me.meta_author.ReadOnly = True
        Me.meta_author.Size = New System.Drawing.Size(320, 20)
        Me.meta_author.TabIndex = 13
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(15, 189)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 13)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "Titel:"
        '
        'meta_title
        '
        Me.meta_title.Location = New System.Drawing.Point(130, 186)
        Me.meta_title.Name = "meta_title"
        Me.meta_title.ReadOnly = True
        Me.meta_title.Size = New System.Drawing.Size(320, 20)
        Me.meta_title.TabIndex = 15
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(15, 217)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(53, 13)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "Betreff:"
        '
        'meta_subject
        '
        Me.meta_subject.Location = New System.Drawing.Point(130, 214)
        Me.meta_subject.Name = "meta_subject"
        Me.meta_subject.ReadOnly = True
        Me.meta_subject.Size = New System.Drawing.Size(320, 20)
        Me.meta_subject.TabIndex = 17
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(15, 245)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(78, 13)
        Me.Label20.TabIndex = 18
        Me.Label20.Text = "Stichwörter:"
        '
        'meta_keywords
        '
        Me.meta_keywords.Location = New System.Drawing.Point(130, 242)
        Me.meta_keywords.Name = "meta_keywords"
        Me.meta_keywords.ReadOnly = True
        Me.meta_keywords.Size = New System.Drawing.Size(320, 20)
        Me.meta_keywords.TabIndex = 19
        '
        'Button2
        '
        Me.Button2.Image = Global.pdf_info.My.Resources.Resources.document_lock
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(500, 15)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(240, 30)
        Me.Button2.TabIndex = 20
        Me.Button2.Text = "Beschränkungen aufheben"
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Image = Global.pdf_info.My.Resources.Resources.document_warning
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(500, 51)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(240, 30)
        Me.Button6.TabIndex = 21
        Me.Button6.Text = "Signatur anzeigen"
        Me.Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Image = Global.pdf_info.My.Resources.Resources.photo_portrait
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button7.Location = New System.Drawing.Point(500, 87)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(240, 30)
        Me.Button7.TabIndex = 22
        Me.Button7.Text = "Bilder extrahieren"
        Me.Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(500, 135)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(141, 13)
        Me.Label46.TabIndex = 23
        Me.Label46.Text = "Aus einem Bild (JPEG):"
        '
        'Button13
        '
        Me.Button13.Image = Global.pdf_info.My.Resources.Resources.Acrobat_1
        Me.Button13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button13.Location = New System.Drawing.Point(500, 153)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(240, 30)
        Me.Button13.TabIndex = 24
        Me.Button13.Text = "PDF aus Bild erstellen"
        Me.Button13.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Seite:"
        '
        'seite
        '
        Me.seite.Location = New System.Drawing.Point(70, 15)
        Me.seite.Name = "seite"
        Me.seite.Size = New System.Drawing.Size(60, 20)
        Me.seite.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(150, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Format:"
        '
        'format
        '
        Me.format.Location = New System.Drawing.Point(205, 15)
        Me.format.Name = "format"
        Me.format.ReadOnly = True
        Me.format.Size = New System.Drawing.Size(170, 20)
        Me.format.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(390, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Cropbox:"
        '
        'format_crop
        '
        Me.format_crop.Location = New System.Drawing.Point(450, 15)
        Me.format_crop.Name = "format_crop"
        Me.format_crop.ReadOnly = True
        Me.format_crop.Size = New System.Drawing.Size(170, 20)
        Me.format_crop.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(640, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Rotation:"
        '
        'Rotation
        '
        Me.Rotation.Location = New System.Drawing.Point(700, 15)
        Me.Rotation.Name = "Rotation"
        Me.Rotation.ReadOnly = True
        Me.Rotation.Size = New System.Drawing.Size(50, 20)
        Me.Rotation.TabIndex = 7
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(15, 52)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(116, 13)
        Me.Label34.TabIndex = 8
        Me.Label34.Text = "Seite (Punkt / mm)"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(315, 52)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(129, 13)
        Me.Label41.TabIndex = 9
        Me.Label41.Text = "Cropbox (Punkt / mm)"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(15, 78)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(47, 13)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "Breite:"
        '
        'page_width
        '
        Me.page_width.Location = New System.Drawing.Point(120, 75)
        Me.page_width.Name = "page_width"
        Me.page_width.ReadOnly = True
        Me.page_width.Size = New System.Drawing.Size(70, 20)
        Me.page_width.TabIndex = 11
        '
        'page_width_mm
        '
        Me.page_width_mm.Location = New System.Drawing.Point(195, 75)
        Me.page_width_mm.Name = "page_width_mm"
        Me.page_width_mm.ReadOnly = True
        Me.page_width_mm.Size = New System.Drawing.Size(95, 20)
        Me.page_width_mm.TabIndex = 12
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(15, 104)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(34, 13)
        Me.Label23.TabIndex = 13
        Me.Label23.Text = "Höhe:"
        '
        'page_height
        '
        Me.page_height.Location = New System.Drawing.Point(120, 101)
        Me.page_height.Name = "page_height"
        Me.page_height.ReadOnly = True
        Me.page_height.Size = New System.Drawing.Size(70, 20)
        Me.page_height.TabIndex = 14
        '
        'page_height_mm
        '
        Me.page_height_mm.Location = New System.Drawing.Point(195, 101)
        Me.page_height_mm.Name = "page_height_mm"
        Me.page_height_mm.ReadOnly = True
        Me.page_height_mm.Size = New System.Drawing.Size(95, 20)
        Me.page_height_mm.TabIndex = 15
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(15, 130)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(116, 13)
        Me.Label40.TabIndex = 16
        Me.Label40.Text = "Breite (Rotation):"
        '
        'page_width_rotation
        '
        Me.page_width_rotation.Location = New System.Drawing.Point(120, 127)
        Me.page_width_rotation.Name = "page_width_rotation"
        Me.page_width_rotation.ReadOnly = True
        Me.page_width_rotation.Size = New System.Drawing.Size(70, 20)
        Me.page_width_rotation.TabIndex = 17
        '
        'page_width_Rotation_mm
        '
        Me.page_width_Rotation_mm.Location = New System.Drawing.Point(195, 127)
        Me.page_width_Rotation_mm.Name = "page_width_Rotation_mm"
        Me.page_width_Rotation_mm.ReadOnly = True
        Me.page_width_Rotation_mm.Size = New System.Drawing.Size(95, 20)
        Me.page_width_Rotation_mm.TabIndex = 18
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(15, 156)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(103, 13)
        Me.Label39.TabIndex = 19
        Me.Label39.Text = "Höhe (Rotation):"
        '
        'page_height_rotation
        '
        Me.page_height_rotation.Location = New System.Drawing.Point(120, 153)
        Me.page_height_rotation.Name = "page_height_rotation"
        Me.page_height_rotation.ReadOnly = True
        Me.page_height_rotation.Size = New System.Drawing.Size(70, 20)
        Me.page_height_rotation.TabIndex = 20
        '
        'page_height_Rotation_mm
        '
        Me.page_height_Rotation_mm.Location = New System.Drawing.Point(195, 153)
        Me.page_height_Rotation_mm.Name = "page_height_Rotation_mm"
        Me.page_height_Rotation_mm.ReadOnly = True
        Me.page_height_Rotation_mm.Size = New System.Drawing.Size(95, 20)
        Me.page_height_Rotation_mm.TabIndex = 21
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(15, 182)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(40, 13)
        Me.Label33.TabIndex = 22
        Me.Label33.Text = "Links:"
        '
        'page_left
        '
        Me.page_left.Location = New System.Drawing.Point(120, 179)
        Me.page_left.Name = "page_left"
        Me.page_left.ReadOnly = True
        Me.page_left.Size = New System.Drawing.Size(70, 20)
        Me.page_left.TabIndex = 23
        '
        'page_left_mm
        '
        Me.page_left_mm.Location = New System.Drawing.Point(195, 179)
        Me.page_left_mm.Name = "page_left_mm"
        Me.page_left_mm.ReadOnly = True
        Me.page_left_mm.Size = New System.Drawing.Size(95, 20)
        Me.page_left_mm.TabIndex = 24
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(15, 208)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(47, 13)
        Me.Label32.TabIndex = 25
        Me.Label32.Text = "Rechts:"
        '
        'page_right
        '
        Me.page_right.Location = New System.Drawing.Point(120, 205)
        Me.page_right.Name = "page_right"
        Me.page_right.ReadOnly = True
        Me.page_right.Size = New System.Drawing.Size(70, 20)
        Me.page_right.TabIndex = 26
        '
        'page_right_mm
        '
        Me.page_right_mm.Location = New System.Drawing.Point(195, 205)
        Me.page_right_mm.Name = "page_right_mm"
        Me.page_right_mm.ReadOnly = True
        Me.page_right_mm.Size = New System.Drawing.Size(95, 20)
        Me.page_right_mm.TabIndex = 27
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(15, 234)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(34, 13)
        Me.Label30.TabIndex = 28
        Me.Label30.Text = "Oben:"
        '
        'page_top
        '
        Me.page_top.Location = New System.Drawing.Point(120, 231)
        Me.page_top.Name = "page_top"
        Me.page_top.ReadOnly = True
        Me.page_top.Size = New System.Drawing.Size(70, 20)
        Me.page_top.TabIndex = 29
        '
        'page_top_mm
        '
        Me.page_top_mm.Location = New System.Drawing.Point(195, 231)
        Me.page_top_mm.Name = "page_top_mm"
        Me.page_top_mm.ReadOnly = True
        Me.page_top_mm.Size = New System.Drawing.Size(95, 20)
        Me.page_top_mm.TabIndex = 30
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(15, 260)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(40, 13)
        Me.Label31.TabIndex = 31
        Me.Label31.Text = "Unten:"
        '
        'page_bottom
        '
        Me.page_bottom.Location = New System.Drawing.Point(120, 257)
        Me.page_bottom.Name = "page_bottom"
        Me.page_bottom.ReadOnly = True
        Me.page_bottom.Size = New System.Drawing.Size(70, 20)
        Me.page_bottom.TabIndex = 32
        '
        'page_bottom_mm
        '
        Me.page_bottom_mm.Location = New System.Drawing.Point(195, 257)
        Me.page_bottom_mm.Name = "page_bottom_mm"
        Me.page_bottom_mm.ReadOnly = True
        Me.page_bottom_mm.Size = New System.Drawing.Size(95, 20)
        Me.page_bottom_mm.TabIndex = 33
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(315, 78)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(47, 13)
        Me.Label25.TabIndex = 34
        Me.Label25.Text = "Breite:"
        '
        'crop_width
        '
        Me.crop_width.Location = New System.Drawing.Point(385, 75)
        Me.crop_width.Name = "crop_width"
        Me.crop_width.ReadOnly = True
        Me.crop_width.Size = New System.Drawing.Size(70, 20)
        Me.crop_width.TabIndex = 35
        '
        'crop_width_mm
        '
        Me.crop_width_mm.Location = New System.Drawing.Point(460, 75)
        Me.crop_width_mm.Name = "crop_width_mm"
        Me.crop_width_mm.ReadOnly = True
        Me.crop_width_mm.Size = New System.Drawing.Size(95, 20)
        Me.crop_width_mm.TabIndex = 36
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(315, 104)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(34, 13)
        Me.Label24.TabIndex = 37
        Me.Label24.Text = "Höhe:"
        '
        'crop_height
        '
        Me.crop_height.Location = New System.Drawing.Point(385, 101)
        Me.crop_height.Name = "crop_height"
        Me.crop_height.ReadOnly = True
        Me.crop_height.Size = New System.Drawing.Size(70, 20)
        Me.crop_height.TabIndex = 38
        '
        'crop_height_mm
        '
        Me.crop_height_mm.Location = New System.Drawing.Point(460, 101)
        Me.crop_height_mm.Name = "crop_height_mm"
        Me.crop_height_mm.ReadOnly = True
        Me.crop_height_mm.Size = New System.Drawing.Size(95, 20)
        Me.crop_height_mm.TabIndex = 39
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(315, 130)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(40, 13)
        Me.Label27.TabIndex = 40
        Me.Label27.Text = "Links:"
        '
        'crop_left
        '
        Me.crop_left.Location = New System.Drawing.Point(385, 127)
        Me.crop_left.Name = "crop_left"
        Me.crop_left.ReadOnly = True
        Me.crop_left.Size = New System.Drawing.Size(70, 20)
        Me.crop_left.TabIndex = 41
        '
        'crop_left_mm
        '
        Me.crop_left_mm.Location = New System.Drawing.Point(460, 127)
        Me.crop_left_mm.Name = "crop_left_mm"
        Me.crop_left_mm.ReadOnly = True
        Me.crop_left_mm.Size = New System.Drawing.Size(95, 20)
        Me.crop_left_mm.TabIndex = 42
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(315, 156)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(47, 13)
        Me.Label26.TabIndex = 43
        Me.Label26.Text = "Rechts:"
        '
        'crop_right
        '
        Me.crop_right.Location = New System.Drawing.Point(385, 153)
        Me.crop_right.Name = "crop_right"
        Me.crop_right.ReadOnly = True
        Me.crop_right.Size = New System.Drawing.Size(70, 20)
        Me.crop_right.TabIndex = 44
        '
        'crop_right_mm
        '
        Me.crop_right_mm.Location = New System.Drawing.Point(460, 153)
        Me.crop_right_mm.Name = "crop_right_mm"
        Me.crop_right_mm.ReadOnly = True
        Me.crop_right_mm.Size = New System.Drawing.Size(95, 20)
        Me.crop_right_mm.TabIndex = 45
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(315, 182)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(34, 13)
        Me.Label29.TabIndex = 46
        Me.Label29.Text = "Oben:"
        '
        'crop_top
        '
        Me.crop_top.Location = New System.Drawing.Point(385, 179)
        Me.crop_top.Name = "crop_top"
        Me.crop_top.ReadOnly = True
        Me.crop_top.Size = New System.Drawing.Size(70, 20)
        Me.crop_top.TabIndex = 47
        '
        'crop_top_mm
        '
        Me.crop_top_mm.Location = New System.Drawing.Point(460, 179)
        Me.crop_top_mm.Name = "crop_top_mm"
        Me.crop_top_mm.ReadOnly = True
        Me.crop_top_mm.Size = New System.Drawing.Size(95, 20)
        Me.crop_top_mm.TabIndex = 48
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(315, 208)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(40, 13)
        Me.Label28.TabIndex = 49
        Me.Label28.Text = "Unten:"
        '
        'crop_bottom
        '
        Me.crop_bottom.Location = New System.Drawing.Point(385, 205)
        Me.crop_bottom.Name = "crop_bottom"
        Me.crop_bottom.ReadOnly = True
        Me.crop_bottom.Size = New System.Drawing.Size(70, 20)
        Me.crop_bottom.TabIndex = 50
        '
        'crop_bottom_mm
        '
        Me.crop_bottom_mm.Location = New System.Drawing.Point(460, 205)
        Me.crop_bottom_mm.Name = "crop_bottom_mm"
        Me.crop_bottom_mm.ReadOnly = True
        Me.crop_bottom_mm.Size = New System.Drawing.Size(95, 20)
        Me.crop_bottom_mm.TabIndex = 51
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(315, 234)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(59, 13)
        Me.Label43.TabIndex = 52
        Me.Label43.Text = "Rotation:"
        '
        'crop_rotation
        '
        Me.crop_rotation.Location = New System.Drawing.Point(385, 231)
        Me.crop_rotation.Name = "crop_rotation"
        Me.crop_rotation.ReadOnly = True
        Me.crop_rotation.Size = New System.Drawing.Size(70, 20)
        Me.crop_rotation.TabIndex = 53
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(15, 300)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(147, 13)
        Me.Label42.TabIndex = 54
        Me.Label42.Text = "Ränder der Cropbox (mm)"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(15, 326)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(34, 13)
        Me.Label36.TabIndex = 55
        Me.Label36.Text = "oben:"
        '
        'crop_oben_mm
        '
        Me.crop_oben_mm.Location = New System.Drawing.Point(120, 323)
        Me.crop_oben_mm.Name = "crop_oben_mm"
        Me.crop_oben_mm.ReadOnly = True
        Me.crop_oben_mm.Size = New System.Drawing.Size(95, 20)
        Me.crop_oben_mm.TabIndex = 56
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(15, 352)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(40, 13)
        Me.Label35.TabIndex = 57
        Me.Label35.Text = "unten:"
        '
        'crop_unten_mm
        '
        Me.crop_unten_mm.Location = New System.Drawing.Point(120, 349)
        Me.crop_unten_mm.Name = "crop_unten_mm"
        Me.crop_unten_mm.ReadOnly = True
        Me.crop_unten_mm.Size = New System.Drawing.Size(95, 20)
        Me.crop_unten_mm.TabIndex = 58
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(15, 378)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(40, 13)
        Me.Label38.TabIndex = 59
        Me.Label38.Text = "links:"
        '
        'crop_links_mm
        '
        Me.crop_links_mm.Location = New System.Drawing.Point(120, 375)
        Me.crop_links_mm.Name = "crop_links_mm"
        Me.crop_links_mm.ReadOnly = True
        Me.crop_links_mm.Size = New System.Drawing.Size(95, 20)
        Me.crop_links_mm.TabIndex = 60
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(15, 404)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(47, 13)
        Me.Label37.TabIndex = 61
        Me.Label37.Text = "rechts:"
        '
        'crop_rechts_mm
        '
        Me.crop_rechts_mm.Location = New System.Drawing.Point(120, 401)
        Me.crop_rechts_mm.Name = "crop_rechts_mm"
        Me.crop_rechts_mm.ReadOnly = True
        Me.crop_rechts_mm.Size = New System.Drawing.Size(95, 20)
        Me.crop_rechts_mm.TabIndex = 62
        '
        'Vorschau
        '
        Me.Vorschau.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Vorschau.Location = New System.Drawing.Point(600, 52)
        Me.Vorschau.Name = "Vorschau"
        Me.Vorschau.Size = New System.Drawing.Size(250, 350)
        Me.Vorschau.TabIndex = 63
        Me.Vorschau.TabStop = False
        '
        'Button9
        '
        Me.Button9.Image = Global.pdf_info.My.Resources.Resources.document_exchange
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button9.Location = New System.Drawing.Point(15, 440)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(240, 30)
        Me.Button9.TabIndex = 64
        Me.Button9.Text = "Auf Cropbox beschneiden"
        Me.Button9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button9.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.seiten_formate_combo)
        Me.GroupBox4.Controls.Add(Me.seiten_formate_einzeln)
        Me.GroupBox4.Controls.Add(Me.seiten_format_alle)
        Me.GroupBox4.Location = New System.Drawing.Point(15, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(520, 50)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Anzeige"
        '
        'seiten_format_alle
        '
        Me.seiten_format_alle.AutoSize = True
        Me.seiten_format_alle.Checked = True
        Me.seiten_format_alle.Location = New System.Drawing.Point(10, 20)
        Me.seiten_format_alle.Name = "seiten_format_alle"
        Me.seiten_format_alle.Size = New System.Drawing.Size(91, 17)
        Me.seiten_format_alle.TabIndex = 0
        Me.seiten_format_alle.TabStop = True
        Me.seiten_format_alle.Text = "alle Seiten"
        Me.seiten_format_alle.UseVisualStyleBackColor = True
        '
        'seiten_formate_einzeln
        '
        Me.seiten_formate_einzeln.AutoSize = True
        Me.seiten_formate_einzeln.Location = New System.Drawing.Point(120, 20)
        Me.seiten_formate_einzeln.Name = "seiten_formate_einzeln"
        Me.seiten_formate_einzeln.Size = New System.Drawing.Size(91, 17)
        Me.seiten_formate_einzeln.TabIndex = 1
        Me.seiten_formate_einzeln.TabStop = True
        Me.seiten_formate_einzeln.Text = "nur Format:"
        Me.seiten_formate_einzeln.UseVisualStyleBackColor = True
        '
        'seiten_formate_combo
        '
        Me.seiten_formate_combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.seiten_formate_combo.FormattingEnabled = True
        Me.seiten_formate_combo.Location = New System.Drawing.Point(230, 18)
        Me.seiten_formate_combo.Name = "seiten_formate_combo"
        Me.seiten_formate_combo.Size = New System.Drawing.Size(270, 21)
        Me.seiten_formate_combo.TabIndex = 2
        '
        'DataGridView_seiten
        '
        Me.DataGridView_seiten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_seiten.Location = New System.Drawing.Point(15, 66)
        Me.DataGridView_seiten.Name = "DataGridView_seiten"
        Me.DataGridView_seiten.Size = New System.Drawing.Size(835, 360)
        Me.DataGridView_seiten.TabIndex = 1
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(15, 440)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(242, 13)
        Me.Label50.TabIndex = 2
        Me.Label50.Text = "Seiten in eine neue PDF-Datei ausgeben"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(15, 468)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(141, 13)
        Me.Label49.TabIndex = 3
        Me.Label49.Text = "Seiten (z.B. 1;3;5-7):"
        '
        'Split_pages
        '
        Me.Split_pages.Location = New System.Drawing.Point(150, 465)
        Me.Split_pages.Name = "Split_pages"
        Me.Split_pages.Size = New System.Drawing.Size(200, 20)
        Me.Split_pages.TabIndex = 4
        '
        'Button14
        '
        Me.Button14.Image = Global.pdf_info.My.Resources.Resources.document_exchange
        Me.Button14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button14.Location = New System.Drawing.Point(360, 461)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(130, 28)
        Me.Button14.TabIndex = 5
        Me.Button14.Text = "Ausgeben"
        Me.Button14.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button14.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label66)
        Me.GroupBox1.Controls.Add(Me.resize_prozent_value)
        Me.GroupBox1.Controls.Add(Me.resize_prozent)
        Me.GroupBox1.Controls.Add(Me.resize_Format_y)
        Me.GroupBox1.Controls.Add(Me.Label47)
        Me.GroupBox1.Controls.Add(Me.resize_Format_x)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.resize_eigenes_format)
        Me.GroupBox1.Controls.Add(Me.ReSize_A0)
        Me.GroupBox1.Controls.Add(Me.ReSize_A1)
        Me.GroupBox1.Controls.Add(Me.ReSize_A2)
        Me.GroupBox1.Controls.Add(Me.Resize_A3)
        Me.GroupBox1.Controls.Add(Me.ReSize_A4)
        Me.GroupBox1.Controls.Add(Me.ReSize_A5)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 255)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ausgabeformat"
        '
        'ReSize_A5
        '
        Me.ReSize_A5.AutoSize = True
        Me.ReSize_A5.Location = New System.Drawing.Point(10, 20)
        Me.ReSize_A5.Name = "ReSize_A5"
        Me.ReSize_A5.Size = New System.Drawing.Size(34, 17)
        Me.ReSize_A5.TabIndex = 0
        Me.ReSize_A5.TabStop = True
        Me.ReSize_A5.Text = "A5"
        Me.ReSize_A5.UseVisualStyleBackColor = True
        '
        'ReSize_A4
        '
        Me.ReSize_A4.AutoSize = True
        Me.ReSize_A4.Checked = True
        Me.ReSize_A4.Location = New System.Drawing.Point(10, 45)
        Me.ReSize_A4.Name = "ReSize_A4"
        Me.ReSize_A4.Size = New System.Drawing.Size(34, 17)
        Me.ReSize_A4.TabIndex = 1
        Me.ReSize_A4.TabStop = True
        Me.ReSize_A4.Text = "A4"
        Me.ReSize_A4.UseVisualStyleBackColor = True
        '
        'Resize_A3
        '
        Me.Resize_A3.AutoSize = True
        Me.Resize_A3.Location = New System.Drawing.Point(10, 70)
        Me.Resize_A3.Name = "Resize_A3"
        Me.Resize_A3.Size = New System.Drawing.Size(34, 17)
        Me.Resize_A3.TabIndex = 2
        Me.Resize_A3.TabStop = True
        Me.Resize_A3.Text = "A3"
        Me.Resize_A3.UseVisualStyleBackColor = True
        '
        'ReSize_A2
        '
        Me.ReSize_A2.AutoSize = True
        Me.ReSize_A2.Location = New System.Drawing.Point(10, 95)
        Me.ReSize_A2.Name = "ReSize_A2"
        Me.ReSize_A2.Size = New System.Drawing.Size(34, 17)
        Me.ReSize_A2.TabIndex = 3
        Me.ReSize_A2.TabStop = True
        Me.ReSize_A2.Text = "A2"
        Me.ReSize_A2.UseVisualStyleBackColor = True
        '
        'ReSize_A1
        '
        Me.ReSize_A1.AutoSize = True
        Me.ReSize_A1.Location = New System.Drawing.Point(10, 120)
        Me.ReSize_A1.Name = "ReSize_A1"
        Me.ReSize_A1.Size = New System.Drawing.Size(34, 17)
        Me.ReSize_A1.TabIndex = 4
        Me.ReSize_A1.TabStop = True
        Me.ReSize_A1.Text = "A1"
        Me.ReSize_A1.UseVisualStyleBackColor = True
        '
        'ReSize_A0
        '
        Me.ReSize_A0.AutoSize = True
        Me.ReSize_A0.Location = New System.Drawing.Point(10, 145)
        Me.ReSize_A0.Name = "ReSize_A0"
        Me.ReSize_A0.Size = New System.Drawing.Size(34, 17)
        Me.ReSize_A0.TabIndex = 5
        Me.ReSize_A0.TabStop = True
        Me.ReSize_A0.Text = "A0"
        Me.ReSize_A0.UseVisualStyleBackColor = True
        '
        'resize_eigenes_format
        '
        Me.resize_eigenes_format.AutoSize = True
        Me.resize_eigenes_format.Location = New System.Drawing.Point(10, 170)
        Me.resize_eigenes_format.Name = "resize_eigenes_format"
        Me.resize_eigenes_format.Size = New System.Drawing.Size(110, 17)
        Me.resize_eigenes_format.TabIndex = 6
        Me.resize_eigenes_format.TabStop = True
        Me.resize_eigenes_format.Text = "eigenes Format"
        Me.resize_eigenes_format.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(28, 199)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(78, 13)
        Me.Label48.TabIndex = 7
        Me.Label48.Text = "Breite (mm):"
        '
        'resize_Format_x
        '
        Me.resize_Format_x.Location = New System.Drawing.Point(100, 196)
        Me.resize_Format_x.Name = "resize_Format_x"
        Me.resize_Format_x.Size = New System.Drawing.Size(50, 20)
        Me.resize_Format_x.TabIndex = 8
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(160, 199)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(66, 13)
        Me.Label47.TabIndex = 9
        Me.Label47.Text = "Höhe (mm):"
        '
        'resize_Format_y
        '
        Me.resize_Format_y.Location = New System.Drawing.Point(228, 196)
        Me.resize_Format_y.Name = "resize_Format_y"
        Me.resize_Format_y.Size = New System.Drawing.Size(50, 20)
        Me.resize_Format_y.TabIndex = 10
        '
        'resize_prozent
        '
        Me.resize_prozent.AutoSize = True
        Me.resize_prozent.Location = New System.Drawing.Point(10, 224)
        Me.resize_prozent.Name = "resize_prozent"
        Me.resize_prozent.Size = New System.Drawing.Size(66, 17)
        Me.resize_prozent.TabIndex = 11
        Me.resize_prozent.TabStop = True
        Me.resize_prozent.Text = "Prozent"
        Me.resize_prozent.UseVisualStyleBackColor = True
        '
        'resize_prozent_value
        '
        Me.resize_prozent_value.Location = New System.Drawing.Point(100, 223)
        Me.resize_prozent_value.Name = "resize_prozent_value"
        Me.resize_prozent_value.Size = New System.Drawing.Size(50, 20)
        Me.resize_prozent_value.TabIndex = 12
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(155, 226)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(10, 13)
        Me.Label66.TabIndex = 13
        Me.Label66.Text = "%"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.reSize_quer)
        Me.GroupBox2.Controls.Add(Me.ReSize_hoch)
        Me.GroupBox2.Location = New System.Drawing.Point(330, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 75)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ausrichtung"
        '
        'ReSize_hoch
        '
        Me.ReSize_hoch.AutoSize = True
        Me.ReSize_hoch.Checked = True
        Me.ReSize_hoch.Location = New System.Drawing.Point(10, 20)
        Me.ReSize_hoch.Name = "ReSize_hoch"
        Me.ReSize_hoch.Size = New System.Drawing.Size(47, 17)
        Me.ReSize_hoch.TabIndex = 0
        Me.ReSize_hoch.TabStop = True
        Me.ReSize_hoch.Text = "hoch"
        Me.ReSize_hoch.UseVisualStyleBackColor = True
        '
        'reSize_quer
        '
        Me.reSize_quer.AutoSize = True
        Me.reSize_quer.Location = New System.Drawing.Point(10, 45)
        Me.reSize_quer.Name = "reSize_quer"
        Me.reSize_quer.Size = New System.Drawing.Size(47, 17)
        Me.reSize_quer.TabIndex = 1
        Me.reSize_quer.TabStop = True
        Me.reSize_quer.Text = "quer"
        Me.reSize_quer.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.anpassen_gegen_UZS)
        Me.GroupBox3.Controls.Add(Me.anpassen_UZS)
        Me.GroupBox3.Controls.Add(Me.anpassen_nicht)
        Me.GroupBox3.Location = New System.Drawing.Point(330, 92)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(320, 100)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Bei anderer Ausrichtung der Seite"
        '
        'anpassen_nicht
        '
        Me.anpassen_nicht.AutoSize = True
        Me.anpassen_nicht.Checked = True
        Me.anpassen_nicht.Location = New System.Drawing.Point(10, 20)
        Me.anpassen_nicht.Name = "anpassen_nicht"
        Me.anpassen_nicht.Size = New System.Drawing.Size(97, 17)
        Me.anpassen_nicht.TabIndex = 0
        Me.anpassen_nicht.TabStop = True
        Me.anpassen_nicht.Text = "nicht drehen"
        Me.anpassen_nicht.UseVisualStyleBackColor = True
        '
        'anpassen_UZS
        '
        Me.anpassen_UZS.AutoSize = True
        Me.anpassen_UZS.Location = New System.Drawing.Point(10, 45)
        Me.anpassen_UZS.Name = "anpassen_UZS"
        Me.anpassen_UZS.Size = New System.Drawing.Size(166, 17)
        Me.anpassen_UZS.TabIndex = 1
        Me.anpassen_UZS.TabStop = True
        Me.anpassen_UZS.Text = "im Uhrzeigersinn drehen"
        Me.anpassen_UZS.UseVisualStyleBackColor = True
        '
        'anpassen_gegen_UZS
        '
        Me.anpassen_gegen_UZS.AutoSize = True
        Me.anpassen_gegen_UZS.Location = New System.Drawing.Point(10, 70)
        Me.anpassen_gegen_UZS.Name = "anpassen_gegen_UZS"
        Me.anpassen_gegen_UZS.Size = New System.Drawing.Size(211, 17)
        Me.anpassen_gegen_UZS.TabIndex = 2
        Me.anpassen_gegen_UZS.TabStop = True
        Me.anpassen_gegen_UZS.Text = "gegen den Uhrzeigersinn drehen"
        Me.anpassen_gegen_UZS.UseVisualStyleBackColor = True
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(330, 210)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(66, 13)
        Me.Label69.TabIndex = 3
        Me.Label69.Text = "Rand (mm):"
        '
        'border_mm
        '
        Me.border_mm.Location = New System.Drawing.Point(410, 207)
        Me.border_mm.Name = "border_mm"
        Me.border_mm.Size = New System.Drawing.Size(50, 20)
        Me.border_mm.TabIndex = 4
        '
        'Button8
        '
        Me.Button8.Image = Global.pdf_info.My.Resources.Resources.document_refresh
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button8.Location = New System.Drawing.Point(15, 280)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(160, 30)
        Me.Button8.TabIndex = 5
        Me.Button8.Text = "Ausgeben"
        Me.Button8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Drehen_alle_text
        '
        Me.Drehen_alle_text.AutoSize = True
        Me.Drehen_alle_text.Location = New System.Drawing.Point(15, 18)
        Me.Drehen_alle_text.Name = "Drehen_alle_text"
        Me.Drehen_alle_text.Size = New System.Drawing.Size(78, 13)
        Me.Drehen_alle_text.TabIndex = 0
        Me.Drehen_alle_text.Text = "Alle Seiten:"
        '
        'Drehen_alle
        '
        Me.Drehen_alle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Drehen_alle.FormattingEnabled = True
        Me.Drehen_alle.Location = New System.Drawing.Point(100, 15)
        Me.Drehen_alle.Name = "Drehen_alle"
        Me.Drehen_alle.Size = New System.Drawing.Size(200, 21)
        Me.Drehen_alle.TabIndex = 1
        '
        'DataGridView_drehen
        '
        Me.DataGridView_drehen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID_drehen, Me.Seite_drehen, Me.Format_drehen, Me.drehen})
        Me.DataGridView_drehen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_drehen.Location = New System.Drawing.Point(15, 45)
        Me.DataGridView_drehen.Name = "DataGridView_drehen"
        Me.DataGridView_drehen.Size = New System.Drawing.Size(835, 380)
        Me.DataGridView_drehen.TabIndex = 2
        '
        'ID_drehen
        '
        Me.ID_drehen.DataPropertyName = "ID_drehen"
        Me.ID_drehen.HeaderText = "ID"
        Me.ID_drehen.Name = "ID_drehen"
        Me.ID_drehen.Visible = False
        '
        'Seite_drehen
        '
        Me.Seite_drehen.DataPropertyName = "Seite_drehen"
        Me.Seite_drehen.HeaderText = "Seite"
        Me.Seite_drehen.Name = "Seite_drehen"
        Me.Seite_drehen.ReadOnly = True
        '
        'Format_drehen
        '
        Me.Format_drehen.DataPropertyName = "Format_drehen"
        Me.Format_drehen.HeaderText = "Format"
        Me.Format_drehen.Name = "Format_drehen"
        Me.Format_drehen.ReadOnly = True
        Me.Format_drehen.Width = 250
        '
        'drehen
        '
        Me.drehen.DataPropertyName = "Drehen"
        Me.drehen.HeaderText = "Drehen"
        Me.drehen.Name = "drehen"
        Me.drehen.Width = 150
        '
        'btn_drehen
        '
        Me.btn_drehen.Image = Global.pdf_info.My.Resources.Resources.document_refresh
        Me.btn_drehen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_drehen.Location = New System.Drawing.Point(15, 440)
        Me.btn_drehen.Name = "btn_drehen"
        Me.btn_drehen.Size = New System.Drawing.Size(160, 30)
        Me.btn_drehen.TabIndex = 3
        Me.btn_drehen.Text = "Drehen"
        Me.btn_drehen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btn_drehen.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(15, 15)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(53, 13)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "Dateien:"
        '
        'pdf_merge_DataGridView1
        '
        Me.pdf_merge_DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewImageColumn1, Me.ID, Me.Dateiname, Me.Entfernen})
        Me.pdf_merge_DataGridView1.AllowUserToAddRows = False
        Me.pdf_merge_DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.pdf_merge_DataGridView1.Location = New System.Drawing.Point(15, 35)
        Me.pdf_merge_DataGridView1.Name = "pdf_merge_DataGridView1"
        Me.pdf_merge_DataGridView1.ReadOnly = True
        Me.pdf_merge_DataGridView1.Size = New System.Drawing.Size(835, 340)
        Me.pdf_merge_DataGridView1.TabIndex = 1
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = ""
        Me.DataGridViewImageColumn1.Image = Global.pdf_info.My.Resources.Resources.Acrobat_1
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.Width = 30
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.Width = 50
        '
        'Dateiname
        '
        Me.Dateiname.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Dateiname.DataPropertyName = "Dateiname"
        Me.Dateiname.HeaderText = "Datei"
        Me.Dateiname.Name = "Dateiname"
        '
        'Entfernen
        '
        Me.Entfernen.HeaderText = "Entfernen"
        Me.Entfernen.Image = Global.pdf_info.My.Resources.Resources.document_delete
        Me.Entfernen.Name = "Entfernen"
        Me.Entfernen.Width = 70
        '
        'Button10
        '
        Me.Button10.Image = Global.pdf_info.My.Resources.Resources.document_add
        Me.Button10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button10.Location = New System.Drawing.Point(15, 383)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(160, 28)
        Me.Button10.TabIndex = 2
        Me.Button10.Text = "Datei hinzufügen"
        Me.Button10.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(15, 425)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(84, 13)
        Me.Label45.TabIndex = 3
        Me.Label45.Text = "Ausgabedatei:"
        '
        'merge_ausgabe
        '
        Me.merge_ausgabe.Location = New System.Drawing.Point(110, 422)
        Me.merge_ausgabe.Name = "merge_ausgabe"
        Me.merge_ausgabe.Size = New System.Drawing.Size(600, 20)
        Me.merge_ausgabe.TabIndex = 4
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(716, 419)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(40, 26)
        Me.Button12.TabIndex = 5
        Me.Button12.Text = "..."
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Image = Global.pdf_info.My.Resources.Resources.documents
        Me.Button11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button11.Location = New System.Drawing.Point(15, 455)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(180, 30)
        Me.Button11.TabIndex = 6
        Me.Button11.Text = "Zusammenführen"
        Me.Button11.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Zertifikat (pfx):"
        '
        'cert_pfx
        '
        Me.cert_pfx.Location = New System.Drawing.Point(130, 18)
        Me.cert_pfx.Name = "cert_pfx"
        Me.cert_pfx.Size = New System.Drawing.Size(600, 20)
        Me.cert_pfx.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Passwort:"
        '
        'cert_pwd
        '
        Me.cert_pwd.Location = New System.Drawing.Point(130, 46)
        Me.cert_pwd.Name = "cert_pwd"
        Me.cert_pwd.Size = New System.Drawing.Size(200, 20)
        Me.cert_pwd.TabIndex = 3
        Me.cert_pwd.UseSystemPasswordChar = True
        '
        'Reason
        '
        Me.Reason.AutoSize = True
        Me.Reason.Location = New System.Drawing.Point(15, 77)
        Me.Reason.Name = "Reason"
        Me.Reason.Size = New System.Drawing.Size(40, 13)
        Me.Reason.TabIndex = 4
        Me.Reason.Text = "Grund:"
        '
        'cert_reason
        '
        Me.cert_reason.Location = New System.Drawing.Point(130, 74)
        Me.cert_reason.Name = "cert_reason"
        Me.cert_reason.Size = New System.Drawing.Size(400, 20)
        Me.cert_reason.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 105)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Kontakt:"
        '
        'Cert_contact
        '
        Me.Cert_contact.Location = New System.Drawing.Point(130, 102)
        Me.Cert_contact.Name = "Cert_contact"
        Me.Cert_contact.Size = New System.Drawing.Size(400, 20)
        Me.Cert_contact.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(15, 133)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(28, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Ort:"
        '
        'Cert_Location
        '
        Me.Cert_Location.Location = New System.Drawing.Point(130, 130)
        Me.Cert_Location.Name = "Cert_Location"
        Me.Cert_Location.Size = New System.Drawing.Size(400, 20)
        Me.Cert_Location.TabIndex = 9
        '
        'cert_visible
        '
        Me.cert_visible.AutoSize = True
        Me.cert_visible.Location = New System.Drawing.Point(130, 158)
        Me.cert_visible.Name = "cert_visible"
        Me.cert_visible.Size = New System.Drawing.Size(192, 17)
        Me.cert_visible.TabIndex = 10
        Me.cert_visible.Text = "Signatur sichtbar (Seite 1)"
        Me.cert_visible.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(15, 189)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 13)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "x (cm):"
        '
        'cert_x
        '
        Me.cert_x.Location = New System.Drawing.Point(130, 186)
        Me.cert_x.Name = "cert_x"
        Me.cert_x.Size = New System.Drawing.Size(60, 20)
        Me.cert_x.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(15, 217)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 13)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "y (cm):"
        '
        'cert_y
        '
        Me.cert_y.Location = New System.Drawing.Point(130, 214)
        Me.cert_y.Name = "cert_y"
        Me.cert_y.Size = New System.Drawing.Size(60, 20)
        Me.cert_y.TabIndex = 14
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(15, 245)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 13)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "Breite (cm):"
        '
        'cert_width
        '
        Me.cert_width.Location = New System.Drawing.Point(130, 242)
        Me.cert_width.Name = "cert_width"
        Me.cert_width.Size = New System.Drawing.Size(60, 20)
        Me.cert_width.TabIndex = 16
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(15, 273)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 13)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "Höhe (cm):"
        '
        'cert_height
        '
        Me.cert_height.Location = New System.Drawing.Point(130, 270)
        Me.cert_height.Name = "cert_height"
        Me.cert_height.Size = New System.Drawing.Size(60, 20)
        Me.cert_height.TabIndex = 18
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(15, 301)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(34, 13)
        Me.Label18.TabIndex = 19
        Me.Label18.Text = "Bild:"
        '
        'cert_image
        '
        Me.cert_image.Location = New System.Drawing.Point(130, 298)
        Me.cert_image.Name = "cert_image"
        Me.cert_image.Size = New System.Drawing.Size(600, 20)
        Me.cert_image.TabIndex = 20
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(736, 15)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(40, 26)
        Me.Button4.TabIndex = 21
        Me.Button4.Text = "..."
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Image = Global.pdf_info.My.Resources.Resources.photo_portrait
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(736, 295)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(40, 26)
        Me.Button5.TabIndex = 22
        Me.Button5.Text = "..."
        Me.Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Image = Global.pdf_info.My.Resources.Resources.document_certificate
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(15, 335)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(160, 30)
        Me.Button3.TabIndex = 23
        Me.Button3.Text = "Signieren"
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(15, 18)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(34, 13)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "Bild:"
        '
        'stamp_image
        '
        Me.stamp_image.Location = New System.Drawing.Point(130, 15)
        Me.stamp_image.Name = "stamp_image"
        Me.stamp_image.Size = New System.Drawing.Size(480, 20)
        Me.stamp_image.TabIndex = 1
        '
        'Button16
        '
        Me.Button16.Image = Global.pdf_info.My.Resources.Resources.photo_portrait
        Me.Button16.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button16.Location = New System.Drawing.Point(616, 12)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(40, 26)
        Me.Button16.TabIndex = 2
        Me.Button16.Text = "..."
        Me.Button16.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(15, 46)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(47, 13)
        Me.Label52.TabIndex = 3
        Me.Label52.Text = "x (mm):"
        '
        'stamp_image_x
        '
        Me.stamp_image_x.Location = New System.Drawing.Point(130, 43)
        Me.stamp_image_x.Name = "stamp_image_x"
        Me.stamp_image_x.Size = New System.Drawing.Size(60, 20)
        Me.stamp_image_x.TabIndex = 4
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(210, 46)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(47, 13)
        Me.Label53.TabIndex = 5
        Me.Label53.Text = "y (mm):"
        '
        'stamp_image_y
        '
        Me.stamp_image_y.Location = New System.Drawing.Point(315, 43)
        Me.stamp_image_y.Name = "stamp_image_y"
        Me.stamp_image_y.Size = New System.Drawing.Size(60, 20)
        Me.stamp_image_y.TabIndex = 6
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(15, 74)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(110, 13)
        Me.Label67.TabIndex = 7
        Me.Label67.Text = "Skalierung x (%):"
        '
        'stamp_image_x_ScalePercent
        '
        Me.stamp_image_x_ScalePercent.Location = New System.Drawing.Point(130, 71)
        Me.stamp_image_x_ScalePercent.Name = "stamp_image_x_ScalePercent"
        Me.stamp_image_x_ScalePercent.Size = New System.Drawing.Size(60, 20)
        Me.stamp_image_x_ScalePercent.TabIndex = 8
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(210, 74)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(110, 13)
        Me.Label68.TabIndex = 9
        Me.Label68.Text = "Skalierung y (%):"
        '
        'stamp_image_y_ScalePercent
        '
        Me.stamp_image_y_ScalePercent.Location = New System.Drawing.Point(315, 71)
        Me.stamp_image_y_ScalePercent.Name = "stamp_image_y_ScalePercent"
        Me.stamp_image_y_ScalePercent.Size = New System.Drawing.Size(60, 20)
        Me.stamp_image_y_ScalePercent.TabIndex = 10
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(15, 113)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(34, 13)
        Me.Label55.TabIndex = 11
        Me.Label55.Text = "Text:"
        '
        'stamper_text
        '
        Me.stamper_text.Location = New System.Drawing.Point(130, 110)
        Me.stamper_text.Name = "stamper_text"
        Me.stamper_text.Size = New System.Drawing.Size(480, 20)
        Me.stamper_text.TabIndex = 12
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(15, 141)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(47, 13)
        Me.Label57.TabIndex = 13
        Me.Label57.Text = "x (mm):"
        '
        'stamper_text_x
        '
        Me.stamper_text_x.Location = New System.Drawing.Point(130, 138)
        Me.stamper_text_x.Name = "stamper_text_x"
        Me.stamper_text_x.Size = New System.Drawing.Size(60, 20)
        Me.stamper_text_x.TabIndex = 14
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(210, 141)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(47, 13)
        Me.Label54.TabIndex = 15
        Me.Label54.Text = "y (mm):"
        '
        'stamper_text_y
        '
        Me.stamper_text_y.Location = New System.Drawing.Point(315, 138)
        Me.stamper_text_y.Name = "stamper_text_y"
        Me.stamper_text_y.Size = New System.Drawing.Size(60, 20)
        Me.stamper_text_y.TabIndex = 16
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(15, 169)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(72, 13)
        Me.Label56.TabIndex = 17
        Me.Label56.Text = "Schriftart:"
        '
        'stamper_text_font
        '
        Me.stamper_text_font.FormattingEnabled = True
        Me.stamper_text_font.Location = New System.Drawing.Point(130, 166)
        Me.stamper_text_font.Name = "stamper_text_font"
        Me.stamper_text_font.Size = New System.Drawing.Size(150, 21)
        Me.stamper_text_font.TabIndex = 18
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(295, 169)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(40, 13)
        Me.Label58.TabIndex = 19
        Me.Label58.Text = "Größe:"
        '
        'stamper_text_size
        '
        Me.stamper_text_size.Location = New System.Drawing.Point(345, 166)
        Me.stamper_text_size.Name = "stamper_text_size"
        Me.stamper_text_size.Size = New System.Drawing.Size(50, 20)
        Me.stamper_text_size.TabIndex = 20
        Me.stamper_text_size.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(415, 169)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(40, 13)
        Me.Label65.TabIndex = 21
        Me.Label65.Text = "Farbe:"
        '
        'stamper_text_color
        '
        Me.stamper_text_color.BackColor = System.Drawing.Color.Black
        Me.stamper_text_color.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.stamper_text_color.Location = New System.Drawing.Point(460, 166)
        Me.stamper_text_color.Name = "stamper_text_color"
        Me.stamper_text_color.Size = New System.Drawing.Size(24, 20)
        Me.stamper_text_color.TabIndex = 22
        '
        'stamper_text_color_btn
        '
        Me.stamper_text_color_btn.Image = Global.pdf_info.My.Resources.Resources.palette
        Me.stamper_text_color_btn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stamper_text_color_btn.Location = New System.Drawing.Point(490, 163)
        Me.stamper_text_color_btn.Name = "stamper_text_color_btn"
        Me.stamper_text_color_btn.Size = New System.Drawing.Size(90, 26)
        Me.stamper_text_color_btn.TabIndex = 23
        Me.stamper_text_color_btn.Text = "Farbe..."
        Me.stamper_text_color_btn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.stamper_text_color_btn.UseVisualStyleBackColor = True
        '
        'stamper_rectangle
        '
        Me.stamper_rectangle.AutoSize = True
        Me.stamper_rectangle.Location = New System.Drawing.Point(15, 205)
        Me.stamper_rectangle.Name = "stamper_rectangle"
        Me.stamper_rectangle.Size = New System.Drawing.Size(72, 17)
        Me.stamper_rectangle.TabIndex = 24
        Me.stamper_rectangle.Text = "Rechteck"
        Me.stamper_rectangle.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(15, 233)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(47, 13)
        Me.Label60.TabIndex = 25
        Me.Label60.Text = "x (mm):"
        '
        'stamper_rectangle_x
        '
        Me.stamper_rectangle_x.Location = New System.Drawing.Point(130, 230)
        Me.stamper_rectangle_x.Name = "stamper_rectangle_x"
        Me.stamper_rectangle_x.Size = New System.Drawing.Size(60, 20)
        Me.stamper_rectangle_x.TabIndex = 26
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(210, 233)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(47, 13)
        Me.Label61.TabIndex = 27
        Me.Label61.Text = "y (mm):"
        '
        'stamper_rectangle_y
        '
        Me.stamper_rectangle_y.Location = New System.Drawing.Point(315, 230)
        Me.stamper_rectangle_y.Name = "stamper_rectangle_y"
        Me.stamper_rectangle_y.Size = New System.Drawing.Size(60, 20)
        Me.stamper_rectangle_y.TabIndex = 28
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(15, 261)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(78, 13)
        Me.Label62.TabIndex = 29
        Me.Label62.Text = "Breite (mm):"
        '
        'stamper_rectangle_width
        '
        Me.stamper_rectangle_width.Location = New System.Drawing.Point(130, 258)
        Me.stamper_rectangle_width.Name = "stamper_rectangle_width"
        Me.stamper_rectangle_width.Size = New System.Drawing.Size(60, 20)
        Me.stamper_rectangle_width.TabIndex = 30
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(210, 261)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(66, 13)
        Me.Label63.TabIndex = 31
        Me.Label63.Text = "Höhe (mm):"
        '
        'stamper_rectangle_height
        '
        Me.stamper_rectangle_height.Location = New System.Drawing.Point(315, 258)
        Me.stamper_rectangle_height.Name = "stamper_rectangle_height"
        Me.stamper_rectangle_height.Size = New System.Drawing.Size(60, 20)
        Me.stamper_rectangle_height.TabIndex = 32
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(15, 289)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(40, 13)
        Me.Label64.TabIndex = 33
        Me.Label64.Text = "Farbe:"
        '
        'stamper_rectangle_color
        '
        Me.stamper_rectangle_color.BackColor = System.Drawing.Color.Black
        Me.stamper_rectangle_color.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.stamper_rectangle_color.Location = New System.Drawing.Point(130, 286)
        Me.stamper_rectangle_color.Name = "stamper_rectangle_color"
        Me.stamper_rectangle_color.Size = New System.Drawing.Size(24, 20)
        Me.stamper_rectangle_color.TabIndex = 34
        '
        'stamper_rectangle_color_btn
        '
        Me.stamper_rectangle_color_btn.Image = Global.pdf_info.My.Resources.Resources.palette1
        Me.stamper_rectangle_color_btn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stamper_rectangle_color_btn.Location = New System.Drawing.Point(160, 283)
        Me.stamper_rectangle_color_btn.Name = "stamper_rectangle_color_btn"
        Me.stamper_rectangle_color_btn.Size = New System.Drawing.Size(90, 26)
        Me.stamper_rectangle_color_btn.TabIndex = 35
        Me.stamper_rectangle_color_btn.Text = "Farbe..."
        Me.stamper_rectangle_color_btn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.stamper_rectangle_color_btn.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.stamp_page)
        Me.GroupBox5.Controls.Add(Me.stamp_pages_ckb)
        Me.GroupBox5.Controls.Add(Me.stamp_all_pages)
        Me.GroupBox5.Location = New System.Drawing.Point(640, 43)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(215, 95)
        Me.GroupBox5.TabIndex = 36
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Seiten"
        '
        'stamp_all_pages
        '
        Me.stamp_all_pages.AutoSize = True
        Me.stamp_all_pages.Checked = True
        Me.stamp_all_pages.Location = New System.Drawing.Point(10, 20)
        Me.stamp_all_pages.Name = "stamp_all_pages"
        Me.stamp_all_pages.Size = New System.Drawing.Size(91, 17)
        Me.stamp_all_pages.TabIndex = 0
        Me.stamp_all_pages.TabStop = True
        Me.stamp_all_pages.Text = "alle Seiten"
        Me.stamp_all_pages.UseVisualStyleBackColor = True
        '
        'stamp_pages_ckb
        '
        Me.stamp_pages_ckb.AutoSize = True
        Me.stamp_pages_ckb.Location = New System.Drawing.Point(10, 44)
        Me.stamp_pages_ckb.Name = "stamp_pages_ckb"
        Me.stamp_pages_ckb.Size = New System.Drawing.Size(166, 17)
        Me.stamp_pages_ckb.TabIndex = 1
        Me.stamp_pages_ckb.TabStop = True
        Me.stamp_pages_ckb.Text = "Seiten (mit ; trennen):"
        Me.stamp_pages_ckb.UseVisualStyleBackColor = True
        '
        'stamp_page
        '
        Me.stamp_page.Location = New System.Drawing.Point(28, 66)
        Me.stamp_page.Name = "stamp_page"
        Me.stamp_page.Size = New System.Drawing.Size(170, 20)
        Me.stamp_page.TabIndex = 2
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.stamper_under)
        Me.GroupBox6.Controls.Add(Me.stamper_over)
        Me.GroupBox6.Location = New System.Drawing.Point(640, 145)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(215, 75)
        Me.GroupBox6.TabIndex = 37
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Einfügen"
        '
        'stamper_over
        '
        Me.stamper_over.AutoSize = True
        Me.stamper_over.Checked = True
        Me.stamper_over.Location = New System.Drawing.Point(10, 20)
        Me.stamper_over.Name = "stamper_over"
        Me.stamper_over.Size = New System.Drawing.Size(110, 17)
        Me.stamper_over.TabIndex = 0
        Me.stamper_over.TabStop = True
        Me.stamper_over.Text = "im Vordergrund"
        Me.stamper_over.UseVisualStyleBackColor = True
        '
        'stamper_under
        '
        Me.stamper_under.AutoSize = True
        Me.stamper_under.Location = New System.Drawing.Point(10, 45)
        Me.stamper_under.Name = "stamper_under"
        Me.stamper_under.Size = New System.Drawing.Size(110, 17)
        Me.stamper_under.TabIndex = 1
        Me.stamper_under.TabStop = True
        Me.stamper_under.Text = "im Hintergrund"
        Me.stamper_under.UseVisualStyleBackColor = True
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(15, 325)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(412, 13)
        Me.Label59.TabIndex = 38
        Me.Label59.Text = "Positionen und Größen in mm, Nullpunkt links unten auf der Seite."
        '
        'Button15
        '
        Me.Button15.Image = Global.pdf_info.My.Resources.Resources.document_gear
        Me.Button15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button15.Location = New System.Drawing.Point(15, 350)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(160, 30)
        Me.Button15.TabIndex = 39
        Me.Button15.Text = "Ausgeben"
        Me.Button15.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button15.UseVisualStyleBackColor = True
        '
        'start
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 620)
        Me.Controls.Add(Me.Version_lbl)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.Panel)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.datei)
        Me.Name = "start"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PDF Info"
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel.ResumeLayout(False)
        Me.Panel.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.panel_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Vorschau, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView_seiten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pdf_merge_DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stamper_text_size, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView_drehen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents datei As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Status As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents seiten As System.Windows.Forms.TextBox
    Friend WithEvents format_unterschiedlich As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Ckb_encrypted As System.Windows.Forms.CheckBox
    Friend WithEvents chk_FullPermissions As System.Windows.Forms.CheckBox
    Friend WithEvents meta_Creator As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents version As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents cert_pfx As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cert_pwd As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cert_visible As System.Windows.Forms.CheckBox
    Friend WithEvents Reason As System.Windows.Forms.Label
    Friend WithEvents cert_reason As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Cert_contact As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Cert_Location As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cert_x As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cert_y As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cert_height As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cert_width As System.Windows.Forms.TextBox
    Friend WithEvents Author As System.Windows.Forms.Label
    Friend WithEvents meta_author As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents meta_title As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents meta_subject As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents meta_keywords As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cert_image As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents meta_producer As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Panel As System.Windows.Forms.Panel
    Friend WithEvents Panel_label As System.Windows.Forms.Label
    Friend WithEvents panel_PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents page_top As System.Windows.Forms.TextBox
    Friend WithEvents page_bottom As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents page_right As System.Windows.Forms.TextBox
    Friend WithEvents page_left As System.Windows.Forms.TextBox
    Friend WithEvents crop_rotation As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents crop_top As System.Windows.Forms.TextBox
    Friend WithEvents crop_bottom As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents crop_right As System.Windows.Forms.TextBox
    Friend WithEvents crop_left As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents crop_height As System.Windows.Forms.TextBox
    Friend WithEvents crop_width As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents page_height As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents page_width As System.Windows.Forms.TextBox
    Friend WithEvents seite As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents format As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents format_crop As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Rotation As System.Windows.Forms.TextBox
    Friend WithEvents crop_top_mm As System.Windows.Forms.TextBox
    Friend WithEvents crop_bottom_mm As System.Windows.Forms.TextBox
    Friend WithEvents crop_right_mm As System.Windows.Forms.TextBox
    Friend WithEvents crop_left_mm As System.Windows.Forms.TextBox
    Friend WithEvents crop_height_mm As System.Windows.Forms.TextBox
    Friend WithEvents crop_width_mm As System.Windows.Forms.TextBox
    Friend WithEvents page_top_mm As System.Windows.Forms.TextBox
    Friend WithEvents page_bottom_mm As System.Windows.Forms.TextBox
    Friend WithEvents page_right_mm As System.Windows.Forms.TextBox
    Friend WithEvents page_left_mm As System.Windows.Forms.TextBox
    Friend WithEvents page_height_mm As System.Windows.Forms.TextBox
    Friend WithEvents page_width_mm As System.Windows.Forms.TextBox
    Friend WithEvents page_height_Rotation_mm As System.Windows.Forms.TextBox
    Friend WithEvents page_width_Rotation_mm As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents page_height_rotation As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents page_width_rotation As System.Windows.Forms.TextBox
    Friend WithEvents crop_rechts_mm As System.Windows.Forms.TextBox
    Friend WithEvents crop_unten_mm As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents crop_links_mm As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents crop_oben_mm As System.Windows.Forms.TextBox
    Friend WithEvents Vorschau As System.Windows.Forms.PictureBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents reSize_quer As System.Windows.Forms.RadioButton
    Friend WithEvents ReSize_hoch As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Resize_A3 As System.Windows.Forms.RadioButton
    Friend WithEvents ReSize_A4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents anpassen_UZS As System.Windows.Forms.RadioButton
    Friend WithEvents anpassen_nicht As System.Windows.Forms.RadioButton
    Friend WithEvents anpassen_gegen_UZS As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView_seiten As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents seiten_formate_combo As System.Windows.Forms.ComboBox
    Friend WithEvents seiten_formate_einzeln As System.Windows.Forms.RadioButton
    Friend WithEvents seiten_format_alle As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents pdf_merge_DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents merge_ausgabe As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dateiname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Entfernen As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents resize_Format_y As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents resize_Format_x As System.Windows.Forms.TextBox
    Friend WithEvents ReSize_A0 As System.Windows.Forms.RadioButton
    Friend WithEvents ReSize_A1 As System.Windows.Forms.RadioButton
    Friend WithEvents resize_eigenes_format As System.Windows.Forms.RadioButton
    Friend WithEvents ReSize_A5 As System.Windows.Forms.RadioButton
    Friend WithEvents ReSize_A2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Split_pages As System.Windows.Forms.TextBox
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents stamp_image As System.Windows.Forms.TextBox
    Friend WithEvents stamp_image_x As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents stamp_image_y As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents stamp_pages_ckb As System.Windows.Forms.RadioButton
    Friend WithEvents stamp_all_pages As System.Windows.Forms.RadioButton
    Friend WithEvents stamp_page As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents stamper_under As System.Windows.Forms.RadioButton
    Friend WithEvents stamper_over As System.Windows.Forms.RadioButton
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents stamper_text_x As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents stamper_text_y As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents stamper_text As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents stamper_text_size As System.Windows.Forms.NumericUpDown
    Friend WithEvents stamper_text_font As System.Windows.Forms.ComboBox
    Friend WithEvents stamper_rectangle_width As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents stamper_rectangle_height As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents stamper_rectangle_x As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents stamper_rectangle_y As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents stamper_rectangle As System.Windows.Forms.CheckBox
    Friend WithEvents stamper_text_color_btn As System.Windows.Forms.Button
    Friend WithEvents stamper_rectangle_color_btn As System.Windows.Forms.Button
    Friend WithEvents stamper_rectangle_color As System.Windows.Forms.Panel
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents stamper_text_color As System.Windows.Forms.Panel
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents resize_prozent As System.Windows.Forms.RadioButton
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents resize_prozent_value As System.Windows.Forms.TextBox
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView_drehen As System.Windows.Forms.DataGridView
    Friend WithEvents Drehen_alle As System.Windows.Forms.ComboBox
    Friend WithEvents btn_drehen As System.Windows.Forms.Button
    Friend WithEvents Drehen_alle_text As System.Windows.Forms.Label
    Friend WithEvents ID_drehen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Seite_drehen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Format_drehen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents drehen As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents stamp_image_x_ScalePercent As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents stamp_image_y_ScalePercent As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Version_lbl As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents border_mm As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
End Class
