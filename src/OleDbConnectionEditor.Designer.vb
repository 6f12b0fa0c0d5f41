<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OleDBConnectionEditor
    Inherits ConnectionEditorBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MainOleDBTab = New System.Windows.Forms.TabControl()
        Me.SimpleTabPage = New System.Windows.Forms.TabPage()
        Me.SimpleEditTableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.OleDbProvidersCombo = New System.Windows.Forms.ComboBox()
        Me.DataSourceTextBox = New System.Windows.Forms.TextBox()
        Me.LocationTextBox = New System.Windows.Forms.TextBox()
        Me.UserNameTextBox = New System.Windows.Forms.TextBox()
        Me.PasswordTextBox = New System.Windows.Forms.TextBox()
        Me.InitialCatalogTextBox = New System.Windows.Forms.TextBox()
        Me.IntegratedSecurityPanel = New System.Windows.Forms.Panel()
        Me.WindowsSecRadioButton = New System.Windows.Forms.RadioButton()
        Me.ProviderSecRadioButton = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LocationLabel = New System.Windows.Forms.Label()
        Me.UserNameLabel = New System.Windows.Forms.Label()
        Me.PasswordLabel = New System.Windows.Forms.Label()
        Me.InitialCatalogLabel = New System.Windows.Forms.Label()
        Me.AdvancedTabPage = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DLButton = New System.Windows.Forms.Button()
        Me.CnnStrTextBox = New System.Windows.Forms.TextBox()
        Me.MainOleDBTab.SuspendLayout()
        Me.SimpleTabPage.SuspendLayout()
        Me.SimpleEditTableLayoutPanel.SuspendLayout()
        Me.IntegratedSecurityPanel.SuspendLayout()
        Me.AdvancedTabPage.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainOleDBTab
        '
        Me.MainOleDBTab.Controls.Add(Me.SimpleTabPage)
        Me.MainOleDBTab.Controls.Add(Me.AdvancedTabPage)
        Me.MainOleDBTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainOleDBTab.Location = New System.Drawing.Point(0, 0)
        Me.MainOleDBTab.Name = "MainOleDBTab"
        Me.MainOleDBTab.SelectedIndex = 0
        Me.MainOleDBTab.Size = New System.Drawing.Size(310, 252)
        Me.MainOleDBTab.TabIndex = 0
        '
        'SimpleTabPage
        '
        Me.SimpleTabPage.Controls.Add(Me.SimpleEditTableLayoutPanel)
        Me.SimpleTabPage.Location = New System.Drawing.Point(4, 22)
        Me.SimpleTabPage.Name = "SimpleTabPage"
        Me.SimpleTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.SimpleTabPage.Size = New System.Drawing.Size(302, 226)
        Me.SimpleTabPage.TabIndex = 0
        Me.SimpleTabPage.Text = "Simple Mode"
        Me.SimpleTabPage.UseVisualStyleBackColor = True
        '
        'SimpleEditTableLayoutPanel
        '
        Me.SimpleEditTableLayoutPanel.ColumnCount = 3
        Me.SimpleEditTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 81.0!))
        Me.SimpleEditTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.SimpleEditTableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.SimpleEditTableLayoutPanel.Controls.Add(Me.OleDbProvidersCombo, 1, 0)
        Me.SimpleEditTableLayoutPanel.Controls.Add(Me.DataSourceTextBox, 1, 1)
        Me.SimpleEditTableLayoutPanel.Controls.Add(Me.LocationTextBox, 1, 2)
        Me.SimpleEditTableLayoutPanel.Controls.Add(Me.UserNameTextBox, 1, 4)
        Me.SimpleEditTableLayoutPanel.Controls.Add(Me.PasswordTextBox, 1, 5)
        Me.SimpleEditTableLayoutPanel.Controls.Add(Me.InitialCatalogTextBox, 1, 6)
        Me.SimpleEditTableLayoutPanel.Controls.Add(Me.IntegratedSecurityPanel, 0, 3)
        Me.SimpleEditTableLayoutPanel.Controls.Add(Me.Label1, 0, 0)
        Me.SimpleEditTableLayoutPanel.Controls.Add(Me.Label2, 0, 1)
        Me.SimpleEditTableLayoutPanel.Controls.Add(Me.LocationLabel, 0, 2)
        Me.SimpleEditTableLayoutPanel.Controls.Add(Me.UserNameLabel, 0, 4)
        Me.SimpleEditTableLayoutPanel.Controls.Add(Me.PasswordLabel, 0, 5)
        Me.SimpleEditTableLayoutPanel.Controls.Add(Me.InitialCatalogLabel, 0, 6)
        Me.SimpleEditTableLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SimpleEditTableLayoutPanel.Location = New System.Drawing.Point(3, 3)
        Me.SimpleEditTableLayoutPanel.Name = "SimpleEditTableLayoutPanel"
        Me.SimpleEditTableLayoutPanel.RowCount = 8
        Me.SimpleEditTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.SimpleEditTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.SimpleEditTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.SimpleEditTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.SimpleEditTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.SimpleEditTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.SimpleEditTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.SimpleEditTableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.SimpleEditTableLayoutPanel.Size = New System.Drawing.Size(296, 220)
        Me.SimpleEditTableLayoutPanel.TabIndex = 0
        '
        'OleDbProvidersCombo
        '
        Me.OleDbProvidersCombo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OleDbProvidersCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OleDbProvidersCombo.FormattingEnabled = True
        Me.OleDbProvidersCombo.Location = New System.Drawing.Point(84, 3)
        Me.OleDbProvidersCombo.Name = "OleDbProvidersCombo"
        Me.OleDbProvidersCombo.Size = New System.Drawing.Size(189, 21)
        Me.OleDbProvidersCombo.TabIndex = 0
        '
        'DataSourceTextBox
        '
        Me.DataSourceTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataSourceTextBox.Location = New System.Drawing.Point(84, 30)
        Me.DataSourceTextBox.Name = "DataSourceTextBox"
        Me.DataSourceTextBox.Size = New System.Drawing.Size(189, 20)
        Me.DataSourceTextBox.TabIndex = 1
        '
        'LocationTextBox
        '
        Me.LocationTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LocationTextBox.Location = New System.Drawing.Point(84, 56)
        Me.LocationTextBox.Name = "LocationTextBox"
        Me.LocationTextBox.Size = New System.Drawing.Size(189, 20)
        Me.LocationTextBox.TabIndex = 2
        '
        'UserNameTextBox
        '
        Me.UserNameTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UserNameTextBox.Location = New System.Drawing.Point(84, 137)
        Me.UserNameTextBox.Name = "UserNameTextBox"
        Me.UserNameTextBox.Size = New System.Drawing.Size(189, 20)
        Me.UserNameTextBox.TabIndex = 4
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PasswordTextBox.Location = New System.Drawing.Point(84, 163)
        Me.PasswordTextBox.Name = "PasswordTextBox"
        Me.PasswordTextBox.Size = New System.Drawing.Size(189, 20)
        Me.PasswordTextBox.TabIndex = 5
        Me.PasswordTextBox.UseSystemPasswordChar = True
        '
        'InitialCatalogTextBox
        '
        Me.InitialCatalogTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InitialCatalogTextBox.Location = New System.Drawing.Point(84, 189)
        Me.InitialCatalogTextBox.Name = "InitialCatalogTextBox"
        Me.InitialCatalogTextBox.Size = New System.Drawing.Size(189, 20)
        Me.InitialCatalogTextBox.TabIndex = 6
        '
        'IntegratedSecurityPanel
        '
        Me.IntegratedSecurityPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleEditTableLayoutPanel.SetColumnSpan(Me.IntegratedSecurityPanel, 2)
        Me.IntegratedSecurityPanel.Controls.Add(Me.WindowsSecRadioButton)
        Me.IntegratedSecurityPanel.Controls.Add(Me.ProviderSecRadioButton)
        Me.IntegratedSecurityPanel.Location = New System.Drawing.Point(3, 82)
        Me.IntegratedSecurityPanel.Name = "IntegratedSecurityPanel"
        Me.IntegratedSecurityPanel.Size = New System.Drawing.Size(270, 49)
        Me.IntegratedSecurityPanel.TabIndex = 3
        '
        'WindowsSecRadioButton
        '
        Me.WindowsSecRadioButton.AutoSize = True
        Me.WindowsSecRadioButton.Location = New System.Drawing.Point(92, 4)
        Me.WindowsSecRadioButton.Name = "WindowsSecRadioButton"
        Me.WindowsSecRadioButton.Size = New System.Drawing.Size(162, 17)
        Me.WindowsSecRadioButton.TabIndex = 0
        Me.WindowsSecRadioButton.Text = "Use Windows Authentication"
        Me.WindowsSecRadioButton.UseVisualStyleBackColor = True
        '
        'ProviderSecRadioButton
        '
        Me.ProviderSecRadioButton.AutoSize = True
        Me.ProviderSecRadioButton.Checked = True
        Me.ProviderSecRadioButton.Location = New System.Drawing.Point(92, 27)
        Me.ProviderSecRadioButton.Name = "ProviderSecRadioButton"
        Me.ProviderSecRadioButton.Size = New System.Drawing.Size(157, 17)
        Me.ProviderSecRadioButton.TabIndex = 1
        Me.ProviderSecRadioButton.TabStop = True
        Me.ProviderSecRadioButton.Text = "Use Provider Authentication"
        Me.ProviderSecRadioButton.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 27)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Provider:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(3, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 26)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Server or File:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LocationLabel
        '
        Me.LocationLabel.AutoSize = True
        Me.LocationLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LocationLabel.Location = New System.Drawing.Point(3, 53)
        Me.LocationLabel.Name = "LocationLabel"
        Me.LocationLabel.Size = New System.Drawing.Size(75, 26)
        Me.LocationLabel.TabIndex = 3
        Me.LocationLabel.Text = "Location:"
        Me.LocationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UserNameLabel
        '
        Me.UserNameLabel.AutoSize = True
        Me.UserNameLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserNameLabel.Location = New System.Drawing.Point(3, 134)
        Me.UserNameLabel.Name = "UserNameLabel"
        Me.UserNameLabel.Size = New System.Drawing.Size(75, 26)
        Me.UserNameLabel.TabIndex = 3
        Me.UserNameLabel.Text = "User:"
        Me.UserNameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PasswordLabel
        '
        Me.PasswordLabel.AutoSize = True
        Me.PasswordLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PasswordLabel.Location = New System.Drawing.Point(3, 160)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(75, 26)
        Me.PasswordLabel.TabIndex = 3
        Me.PasswordLabel.Text = "Password:"
        Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'InitialCatalogLabel
        '
        Me.InitialCatalogLabel.AutoSize = True
        Me.InitialCatalogLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InitialCatalogLabel.Location = New System.Drawing.Point(3, 186)
        Me.InitialCatalogLabel.Name = "InitialCatalogLabel"
        Me.InitialCatalogLabel.Size = New System.Drawing.Size(75, 26)
        Me.InitialCatalogLabel.TabIndex = 3
        Me.InitialCatalogLabel.Text = "Initial Catalog:"
        Me.InitialCatalogLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AdvancedTabPage
        '
        Me.AdvancedTabPage.Controls.Add(Me.Label7)
        Me.AdvancedTabPage.Controls.Add(Me.DLButton)
        Me.AdvancedTabPage.Controls.Add(Me.CnnStrTextBox)
        Me.AdvancedTabPage.Location = New System.Drawing.Point(4, 22)
        Me.AdvancedTabPage.Name = "AdvancedTabPage"
        Me.AdvancedTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.AdvancedTabPage.Size = New System.Drawing.Size(302, 226)
        Me.AdvancedTabPage.TabIndex = 1
        Me.AdvancedTabPage.Text = "Advanced"
        Me.AdvancedTabPage.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Connection String:"
        '
        'DLButton
        '
        Me.DLButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DLButton.Location = New System.Drawing.Point(222, 6)
        Me.DLButton.Name = "DLButton"
        Me.DLButton.Size = New System.Drawing.Size(75, 23)
        Me.DLButton.TabIndex = 1
        Me.DLButton.Text = "Data Links"
        Me.DLButton.UseVisualStyleBackColor = True
        '
        'CnnStrTextBox
        '
        Me.CnnStrTextBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CnnStrTextBox.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CnnStrTextBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CnnStrTextBox.Location = New System.Drawing.Point(8, 35)
        Me.CnnStrTextBox.Multiline = True
        Me.CnnStrTextBox.Name = "CnnStrTextBox"
        Me.CnnStrTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.CnnStrTextBox.Size = New System.Drawing.Size(289, 185)
        Me.CnnStrTextBox.TabIndex = 0
        '
        'OleDBConnectionEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.MainOleDBTab)
        Me.Name = "OleDBConnectionEditor"
        Me.Size = New System.Drawing.Size(310, 252)
        Me.MainOleDBTab.ResumeLayout(False)
        Me.SimpleTabPage.ResumeLayout(False)
        Me.SimpleEditTableLayoutPanel.ResumeLayout(False)
        Me.SimpleEditTableLayoutPanel.PerformLayout()
        Me.IntegratedSecurityPanel.ResumeLayout(False)
        Me.IntegratedSecurityPanel.PerformLayout()
        Me.AdvancedTabPage.ResumeLayout(False)
        Me.AdvancedTabPage.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainOleDBTab As System.Windows.Forms.TabControl
    Friend WithEvents SimpleTabPage As System.Windows.Forms.TabPage
    Friend WithEvents AdvancedTabPage As System.Windows.Forms.TabPage
    Friend WithEvents SimpleEditTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OleDbProvidersCombo As System.Windows.Forms.ComboBox
    Friend WithEvents DataSourceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LocationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents UserNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents InitialCatalogTextBox As System.Windows.Forms.TextBox
    Friend WithEvents IntegratedSecurityPanel As System.Windows.Forms.Panel
    Friend WithEvents WindowsSecRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ProviderSecRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LocationLabel As System.Windows.Forms.Label
    Friend WithEvents UserNameLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents InitialCatalogLabel As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DLButton As System.Windows.Forms.Button
    Friend WithEvents CnnStrTextBox As System.Windows.Forms.TextBox

End Class
