<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Settings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Settings))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me._gb_Cache = New System.Windows.Forms.GroupBox()
        Me._btn_Cache = New DevComponents.DotNetBar.ButtonX()
        Me._sd_Cache = New DevComponents.DotNetBar.Controls.Slider()
        Me._gb_Interface_Language2 = New System.Windows.Forms.GroupBox()
        Me._lbl_Author = New DevComponents.DotNetBar.LabelX()
        Me._btn_Change_Language = New DevComponents.DotNetBar.ButtonX()
        Me._cb_Language = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.SymbolBox2 = New DevComponents.DotNetBar.Controls.SymbolBox()
        Me.Line2 = New DevComponents.DotNetBar.Controls.Line()
        Me._lbl_Player_Settings2 = New DevComponents.DotNetBar.LabelX()
        Me.SymbolBox1 = New DevComponents.DotNetBar.Controls.SymbolBox()
        Me.Line1 = New DevComponents.DotNetBar.Controls.Line()
        Me._lbl_General_Settings = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx1.SuspendLayout()
        Me._gb_Cache.SuspendLayout()
        Me._gb_Interface_Language2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me._gb_Cache)
        Me.PanelEx1.Controls.Add(Me._gb_Interface_Language2)
        Me.PanelEx1.Controls.Add(Me.SymbolBox2)
        Me.PanelEx1.Controls.Add(Me.Line2)
        Me.PanelEx1.Controls.Add(Me._lbl_Player_Settings2)
        Me.PanelEx1.Controls.Add(Me.SymbolBox1)
        Me.PanelEx1.Controls.Add(Me.Line1)
        Me.PanelEx1.Controls.Add(Me._lbl_General_Settings)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(750, 224)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.All
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        '
        '_gb_Cache
        '
        Me._gb_Cache.Controls.Add(Me._btn_Cache)
        Me._gb_Cache.Controls.Add(Me._sd_Cache)
        Me._gb_Cache.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._gb_Cache.Location = New System.Drawing.Point(256, 146)
        Me._gb_Cache.Name = "gb_Cache"
        Me._gb_Cache.Size = New System.Drawing.Size(491, 90)
        Me._gb_Cache.TabIndex = 25
        Me._gb_Cache.TabStop = False
        Me._gb_Cache.Text = ""
        '
        '_btn_Cache
        '
        Me._btn_Cache.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me._btn_Cache.Cursor = System.Windows.Forms.Cursors.Hand
        Me._btn_Cache.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me._btn_Cache.FocusCuesEnabled = False
        Me._btn_Cache.Location = New System.Drawing.Point(133, 16)
        Me._btn_Cache.Name = "btn_Cache"
        Me._btn_Cache.Size = New System.Drawing.Size(133, 30)
        Me._btn_Cache.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me._btn_Cache.Symbol = ""
        Me._btn_Cache.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me._btn_Cache.SymbolSize = 14.0!
        Me._btn_Cache.TabIndex = 24
        Me._btn_Cache.Tag = ""
        Me._btn_Cache.TextColor = System.Drawing.Color.White
        '
        '_sd_Cache
        '
        '
        '
        '
        Me._sd_Cache.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me._sd_Cache.FocusCuesEnabled = False
        Me._sd_Cache.LabelPosition = DevComponents.DotNetBar.eSliderLabelPosition.Top
        Me._sd_Cache.Location = New System.Drawing.Point(3, 52)
        Me._sd_Cache.Maximum = 500
        Me._sd_Cache.Name = "sd_Cache"
        Me._sd_Cache.Size = New System.Drawing.Size(485, 30)
        Me._sd_Cache.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me._sd_Cache.TabIndex = 25
        Me._sd_Cache.Text = ""
        Me._sd_Cache.Value = 20
        '
        '_gb_Interface_Language2
        '
        Me._gb_Interface_Language2.Controls.Add(Me._lbl_Author)
        Me._gb_Interface_Language2.Controls.Add(Me._btn_Change_Language)
        Me._gb_Interface_Language2.Controls.Add(Me._cb_Language)
        Me._gb_Interface_Language2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._gb_Interface_Language2.Location = New System.Drawing.Point(256, 50)
        Me._gb_Interface_Language2.Name = "gb_Interface_Language"
        Me._gb_Interface_Language2.Size = New System.Drawing.Size(491, 90)
        Me._gb_Interface_Language2.TabIndex = 24
        Me._gb_Interface_Language2.TabStop = False
        Me._gb_Interface_Language2.Text = ""
        '
        '_lbl_Author
        '
        '
        '
        '
        Me._lbl_Author.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me._lbl_Author.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_Author.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(154, Byte), Integer))
        Me._lbl_Author.Location = New System.Drawing.Point(6, 22)
        Me._lbl_Author.Name = "lbl_Author"
        Me._lbl_Author.Size = New System.Drawing.Size(479, 22)
        Me._lbl_Author.TabIndex = 26
        Me._lbl_Author.Text = ""
        '
        '_btn_Change_Language
        '
        Me._btn_Change_Language.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me._btn_Change_Language.Cursor = System.Windows.Forms.Cursors.Hand
        Me._btn_Change_Language.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me._btn_Change_Language.FocusCuesEnabled = False
        Me._btn_Change_Language.Location = New System.Drawing.Point(98, 49)
        Me._btn_Change_Language.Name = "btn_Change_Language"
        Me._btn_Change_Language.Size = New System.Drawing.Size(175, 23)
        Me._btn_Change_Language.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me._btn_Change_Language.Symbol = ""
        Me._btn_Change_Language.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me._btn_Change_Language.SymbolSize = 14.0!
        Me._btn_Change_Language.TabIndex = 24
        Me._btn_Change_Language.Tag = ""
        Me._btn_Change_Language.TextColor = System.Drawing.Color.White
        '
        '_cb_Language
        '
        Me._cb_Language.DisplayMember = "lè"
        Me._cb_Language.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me._cb_Language.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cb_Language.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cb_Language.ForeColor = System.Drawing.Color.White
        Me._cb_Language.FormattingEnabled = True
        Me._cb_Language.ItemHeight = 17
        Me._cb_Language.Location = New System.Drawing.Point(278, 50)
        Me._cb_Language.Name = "cb_Language"
        Me._cb_Language.Size = New System.Drawing.Size(197, 23)
        Me._cb_Language.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me._cb_Language.TabIndex = 3
        '
        'SymbolBox2
        '
        '
        '
        '
        Me.SymbolBox2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SymbolBox2.Location = New System.Drawing.Point(256, 13)
        Me.SymbolBox2.Name = "SymbolBox2"
        Me.SymbolBox2.Size = New System.Drawing.Size(19, 19)
        Me.SymbolBox2.Symbol = ""
        Me.SymbolBox2.SymbolColor = System.Drawing.Color.GreenYellow
        Me.SymbolBox2.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.SymbolBox2.SymbolSize = 14.0!
        Me.SymbolBox2.TabIndex = 12
        Me.SymbolBox2.Text = "SymbolBox2"
        '
        'Line2
        '
        Me.Line2.ForeColor = System.Drawing.Color.Transparent
        Me.Line2.Location = New System.Drawing.Point(256, 37)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(491, 2)
        Me.Line2.TabIndex = 22
        Me.Line2.Text = "Line2"
        '
        '_lbl_Player_Settings2
        '
        '
        '
        '
        Me._lbl_Player_Settings2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me._lbl_Player_Settings2.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_Player_Settings2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(154, Byte), Integer))
        Me._lbl_Player_Settings2.Location = New System.Drawing.Point(278, 6)
        Me._lbl_Player_Settings2.Name = "lbl_Player_Settings"
        Me._lbl_Player_Settings2.Size = New System.Drawing.Size(183, 31)
        Me._lbl_Player_Settings2.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me._lbl_Player_Settings2.SymbolSize = 14.0!
        Me._lbl_Player_Settings2.TabIndex = 21
        Me._lbl_Player_Settings2.Text = ""
        Me._lbl_Player_Settings2.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'SymbolBox1
        '
        '
        '
        '
        Me.SymbolBox1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SymbolBox1.Location = New System.Drawing.Point(256, 13)
        Me.SymbolBox1.Name = "SymbolBox1"
        Me.SymbolBox1.Size = New System.Drawing.Size(19, 19)
        Me.SymbolBox1.Symbol = ""
        Me.SymbolBox1.SymbolColor = System.Drawing.Color.GreenYellow
        Me.SymbolBox1.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.SymbolBox1.SymbolSize = 14.0!
        Me.SymbolBox1.TabIndex = 12
        Me.SymbolBox1.Text = "SymbolBox1"
        '
        'Line1
        '
        Me.Line1.ForeColor = System.Drawing.Color.Transparent
        Me.Line1.Location = New System.Drawing.Point(256, 37)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(491, 2)
        Me.Line1.TabIndex = 22
        Me.Line1.Text = "Line1"
        '
        '_lbl_General_Settings
        '
        '
        '
        '
        Me._lbl_General_Settings.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me._lbl_General_Settings.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_General_Settings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(154, Byte), Integer))
        Me._lbl_General_Settings.Location = New System.Drawing.Point(278, 6)
        Me._lbl_General_Settings.Name = "lbl_General_Settings"
        Me._lbl_General_Settings.Size = New System.Drawing.Size(183, 31)
        Me._lbl_General_Settings.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me._lbl_General_Settings.SymbolSize = 14.0!
        Me._lbl_General_Settings.TabIndex = 21
        Me._lbl_General_Settings.Text = ""
        Me._lbl_General_Settings.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'frm_Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(750, 224)
        Me.Controls.Add(Me.PanelEx1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frm_Settings"
        Me.ShowIcon = False
        Me.Text = "Player Settings"
        Me.PanelEx1.ResumeLayout(False)
        Me._gb_Cache.ResumeLayout(False)
        Me._gb_Interface_Language2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents _cb_Language As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents SymbolBox2 As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents Line2 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents _lbl_Player_Settings2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents SymbolBox1 As DevComponents.DotNetBar.Controls.SymbolBox
    Friend WithEvents Line1 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents _lbl_General_Settings As DevComponents.DotNetBar.LabelX
    Friend WithEvents _gb_Interface_Language2 As System.Windows.Forms.GroupBox
    Friend WithEvents _btn_Change_Language As DevComponents.DotNetBar.ButtonX
    Friend WithEvents _gb_Cache As System.Windows.Forms.GroupBox
    Friend WithEvents _sd_Cache As DevComponents.DotNetBar.Controls.Slider
    Friend WithEvents _btn_Cache As DevComponents.DotNetBar.ButtonX
    Friend WithEvents _lbl_Author As DevComponents.DotNetBar.LabelX
End Class
