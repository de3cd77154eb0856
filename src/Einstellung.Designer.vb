<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einstellung
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellung))
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Save_Button = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Realm_Combo = New System.Windows.Forms.ComboBox()
        Me.Realm_Add = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TS3_Combo = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TS3_Add = New System.Windows.Forms.Button()
        Me.CheckBox_Cache = New System.Windows.Forms.CheckBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.AllowDrop = True
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(15, 49)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(263, 17)
        Me.ListBox1.TabIndex = 0
        '
        'Save_Button
        '
        Me.Save_Button.Location = New System.Drawing.Point(88, 220)
        Me.Save_Button.Name = "Save_Button"
        Me.Save_Button.Size = New System.Drawing.Size(117, 23)
        Me.Save_Button.TabIndex = 1
        Me.Save_Button.Text = "Speichern"
        Me.Save_Button.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(15, 165)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(263, 20)
        Me.TextBox2.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(255, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Bitte wähle die Realmlist die du verwenden möchtest"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(159, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Bitte wähle deine Wow.exe aus "
        '
        'Realm_Combo
        '
        Me.Realm_Combo.FormattingEnabled = True
        Me.Realm_Combo.Location = New System.Drawing.Point(15, 85)
        Me.Realm_Combo.Name = "Realm_Combo"
        Me.Realm_Combo.Size = New System.Drawing.Size(263, 21)
        Me.Realm_Combo.TabIndex = 6
        '
        'Realm_Add
        '
        Me.Realm_Add.Location = New System.Drawing.Point(15, 191)
        Me.Realm_Add.Name = "Realm_Add"
        Me.Realm_Add.Size = New System.Drawing.Size(117, 23)
        Me.Realm_Add.TabIndex = 7
        Me.Realm_Add.Text = "Realm Hinzufügen"
        Me.Realm_Add.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 149)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(175, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Oder füge eine Neue Adresse hinzu"
        '
        'TS3_Combo
        '
        Me.TS3_Combo.FormattingEnabled = True
        Me.TS3_Combo.Location = New System.Drawing.Point(15, 125)
        Me.TS3_Combo.Name = "TS3_Combo"
        Me.TS3_Combo.Size = New System.Drawing.Size(263, 21)
        Me.TS3_Combo.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 109)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(283, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Bitte wähle einen TS³ Server den du verwenden möchtest "
        '
        'TS3_Add
        '
        Me.TS3_Add.Location = New System.Drawing.Point(161, 191)
        Me.TS3_Add.Name = "TS3_Add"
        Me.TS3_Add.Size = New System.Drawing.Size(117, 23)
        Me.TS3_Add.TabIndex = 11
        Me.TS3_Add.Text = "TS³ Hinzufügen"
        Me.TS3_Add.UseVisualStyleBackColor = True
        '
        'CheckBox_Cache
        '
        Me.CheckBox_Cache.AutoSize = True
        Me.CheckBox_Cache.Location = New System.Drawing.Point(15, 12)
        Me.CheckBox_Cache.Name = "CheckBox_Cache"
        Me.CheckBox_Cache.Size = New System.Drawing.Size(234, 17)
        Me.CheckBox_Cache.TabIndex = 12
        Me.CheckBox_Cache.Text = "Soll der Cache automatisch geleert werden?"
        Me.CheckBox_Cache.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "Wow.exe"
        Me.OpenFileDialog1.Title = "Wähle deine WoW.exe aus "
        '
        'Einstellung
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(304, 251)
        Me.Controls.Add(Me.CheckBox_Cache)
        Me.Controls.Add(Me.TS3_Add)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TS3_Combo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Realm_Add)
        Me.Controls.Add(Me.Realm_Combo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Save_Button)
        Me.Controls.Add(Me.ListBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Einstellung"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Launcher Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Save_Button As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Realm_Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Realm_Add As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TS3_Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TS3_Add As System.Windows.Forms.Button
    Friend WithEvents CheckBox_Cache As System.Windows.Forms.CheckBox
    Public WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
