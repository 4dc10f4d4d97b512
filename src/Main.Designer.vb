<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim models As Object() = New Object() {"player_zero", "player_one", "player_two", "mp_m_freemode_01", "mp_f_freemode_01", "a_c_boar", _
            "a_c_cat_01", "a_c_chickenhawk", "a_c_chimp", "a_c_chop", "a_c_cormorant", "a_c_cow", "a_c_coyote", _
            "a_c_crow", "a_c_deer", "a_c_dolphin", "a_c_fish", "a_c_hen", "a_c_humpback", "a_c_husky", _
            "a_c_killerwhale", "a_c_mtlion", "a_c_pig", "a_c_pigeon", "a_c_poodle", "a_c_pug", "a_c_rabbit_01", _
            "a_c_rat", "a_c_retriever", "a_c_rhesus", "a_c_rottweiler", "a_c_seagull", "a_c_sharkhammer", _
            "a_c_sharktiger", "a_c_shepherd", "a_c_stingray", "a_c_westy", "ig_amandatownley", "ig_davenorton", _
            "ig_floyd", "ig_jimmydisanto", "ig_lamardavis", "ig_lestercrest", "ig_nervousron", "ig_stretch", _
            "ig_tracydisanto", "ig_wade", "s_m_m_movalien_01", "s_m_m_paramedic_01", "s_m_y_clown_01", _
            "s_m_y_cop_01", "s_m_y_fireman_01", "s_m_y_swat_01", "u_m_m_jesus_01", "u_m_y_imporage", _
            "u_m_y_pogo_01", "u_m_y_zombie_01"}
        Me.OpenFileButton = New System.Windows.Forms.Button()
        Me.FileLabel = New System.Windows.Forms.Label()
        Me.SwapPlayerBox = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SwapWithBox1 = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PlayerSelectionBox = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SwapModelBox = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SwapWithBox2 = New System.Windows.Forms.ComboBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ModelSelectionBox = New System.Windows.Forms.ComboBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SaveFileButton = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Hashes = New System.Windows.Forms.ComboBox()
        Me.Replacer = New System.ComponentModel.BackgroundWorker()
        Me.SwapPlayerBox.SuspendLayout()
        Me.SwapModelBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileButton
        '
        Me.OpenFileButton.Location = New System.Drawing.Point(12, 12)
        Me.OpenFileButton.Name = "OpenFileButton"
        Me.OpenFileButton.Size = New System.Drawing.Size(90, 23)
        Me.OpenFileButton.TabIndex = 0
        Me.OpenFileButton.Text = "Open File"
        Me.OpenFileButton.UseVisualStyleBackColor = True
        '
        'FileLabel
        '
        Me.FileLabel.AutoEllipsis = True
        Me.FileLabel.Location = New System.Drawing.Point(108, 17)
        Me.FileLabel.Name = "FileLabel"
        Me.FileLabel.Size = New System.Drawing.Size(300, 13)
        Me.FileLabel.TabIndex = 1
        Me.FileLabel.Text = "No file opened"
        '
        'SwapPlayerBox
        '
        Me.SwapPlayerBox.Controls.Add(Me.Button1)
        Me.SwapPlayerBox.Controls.Add(Me.SwapWithBox1)
        Me.SwapPlayerBox.Controls.Add(Me.TextBox1)
        Me.SwapPlayerBox.Controls.Add(Me.Label3)
        Me.SwapPlayerBox.Controls.Add(Me.PlayerSelectionBox)
        Me.SwapPlayerBox.Controls.Add(Me.Label2)
        Me.SwapPlayerBox.Location = New System.Drawing.Point(12, 45)
        Me.SwapPlayerBox.Name = "SwapPlayerBox"
        Me.SwapPlayerBox.Size = New System.Drawing.Size(396, 108)
        Me.SwapPlayerBox.TabIndex = 2
        Me.SwapPlayerBox.TabStop = False
        Me.SwapPlayerBox.Text = "Swap Player"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Player:"
        '
        'PlayerSelectionBox
        '
        Me.PlayerSelectionBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PlayerSelectionBox.Items.AddRange(New Object() {"Michael", "Franklin", "Trevor"})
        Me.PlayerSelectionBox.Location = New System.Drawing.Point(206, 22)
        Me.PlayerSelectionBox.Name = "PlayerSelectionBox"
        Me.PlayerSelectionBox.Size = New System.Drawing.Size(180, 21)
        Me.PlayerSelectionBox.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Swap with:"
        '
        'TextBox1
        '
        Me.TextBox1.ForeColor = System.Drawing.Color.Silver
        Me.TextBox1.Location = New System.Drawing.Point(80, 51)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(120, 20)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Text = "Search List"
        '
        'SwapWithBox1
        '
        Me.SwapWithBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SwapWithBox1.Items.AddRange(models)
        Me.SwapWithBox1.Location = New System.Drawing.Point(206, 51)
        Me.SwapWithBox1.Name = "SwapWithBox1"
        Me.SwapWithBox1.Size = New System.Drawing.Size(180, 21)
        Me.SwapWithBox1.TabIndex = 4
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(311, 78)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Swap"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'SwapModelBox
        '
        Me.SwapModelBox.Controls.Add(Me.Button2)
        Me.SwapModelBox.Controls.Add(Me.SwapWithBox2)
        Me.SwapModelBox.Controls.Add(Me.TextBox3)
        Me.SwapModelBox.Controls.Add(Me.Label5)
        Me.SwapModelBox.Controls.Add(Me.ModelSelectionBox)
        Me.SwapModelBox.Controls.Add(Me.TextBox2)
        Me.SwapModelBox.Controls.Add(Me.Label4)
        Me.SwapModelBox.Location = New System.Drawing.Point(12, 161)
        Me.SwapModelBox.Name = "SwapModelBox"
        Me.SwapModelBox.Size = New System.Drawing.Size(396, 108)
        Me.SwapModelBox.TabIndex = 3
        Me.SwapModelBox.TabStop = False
        Me.SwapModelBox.Text = "Swap Model"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Model:"
        '
        'TextBox2
        '
        Me.TextBox2.ForeColor = System.Drawing.Color.Silver
        Me.TextBox2.Location = New System.Drawing.Point(80, 22)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(120, 20)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.Text = "Search List"
        '
        'ModelSelectionBox
        '
        Me.ModelSelectionBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ModelSelectionBox.Items.AddRange(models)
        Me.ModelSelectionBox.Location = New System.Drawing.Point(206, 22)
        Me.ModelSelectionBox.Name = "ModelSelectionBox"
        Me.ModelSelectionBox.Size = New System.Drawing.Size(180, 21)
        Me.ModelSelectionBox.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Swap with:"
        '
        'TextBox3
        '
        Me.TextBox3.ForeColor = System.Drawing.Color.Silver
        Me.TextBox3.Location = New System.Drawing.Point(80, 51)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(120, 20)
        Me.TextBox3.TabIndex = 4
        Me.TextBox3.Text = "Search List"
        '
        'SwapWithBox2
        '
        Me.SwapWithBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SwapWithBox2.Items.AddRange(models)
        Me.SwapWithBox2.Location = New System.Drawing.Point(206, 51)
        Me.SwapWithBox2.Name = "SwapWithBox2"
        Me.SwapWithBox2.Size = New System.Drawing.Size(180, 21)
        Me.SwapWithBox2.TabIndex = 5
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(311, 78)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "Swap"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'SaveFileButton
        '
        Me.SaveFileButton.Location = New System.Drawing.Point(12, 279)
        Me.SaveFileButton.Name = "SaveFileButton"
        Me.SaveFileButton.Size = New System.Drawing.Size(90, 23)
        Me.SaveFileButton.TabIndex = 4
        Me.SaveFileButton.Text = "Save File"
        Me.SaveFileButton.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 314)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Status:"
        '
        'Label7
        '
        Me.Label7.AutoEllipsis = True
        Me.Label7.Location = New System.Drawing.Point(58, 314)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(350, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Idle"
        '
        'Hashes
        '
        Me.Hashes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Hashes.Items.AddRange(New Object() {"0D7114C9", "9B22DBAF", "9B810FA2", "705E61F2", "9C9EFFD8", "CE5FF074", "573201B8", "AAB71F62", _
            "A8683715", "14EC17EA", "56E29962", "FCFA9E1E", "644AC75E", "18012A9F", "D86B5A95", "8BBAB455", _
            "2FD800B7", "6AF51FAF", "471BE4B2", "4E8F95A2", "8D8AC8B9", "1250D7BA", "B11BAB56", "06A20728", _
            "431D501C", "6D362854", "DFB55C81", "C3B52966", "349F33E1", "C2D06F53", "9563221D", "D3939DFD", _
            "3C831724", "06C3F072", "431FC24C", "A148614D", "AD7844BB", "6D1E15F7", "15CD4C33", "B1B196B2", _
            "570462B9", "65B93076", "4DA6E849", "BD006AF1", "36984358", "DE352A35", "92991B72", "64611296", _
            "B353629E", "04498DDE", "5E3DA4A4", "B6B1EDA8", "8D8F1B10", "CE2CB751", "348065F5", "DC59940D", _
            "AC4B4506"})
        Me.Hashes.Location = New System.Drawing.Point(300, 279)
        Me.Hashes.Name = "Hashes"
        Me.Hashes.Size = New System.Drawing.Size(108, 21)
        Me.Hashes.TabIndex = 7
        Me.Hashes.Visible = False
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 340)
        Me.Controls.Add(Me.Hashes)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.SaveFileButton)
        Me.Controls.Add(Me.SwapModelBox)
        Me.Controls.Add(Me.SwapPlayerBox)
        Me.Controls.Add(Me.FileLabel)
        Me.Controls.Add(Me.OpenFileButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Main"
        Me.Text = "SP Model Swapper"
        Me.SwapPlayerBox.ResumeLayout(False)
        Me.SwapPlayerBox.PerformLayout()
        Me.SwapModelBox.ResumeLayout(False)
        Me.SwapModelBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents OpenFileButton As System.Windows.Forms.Button
    Friend WithEvents FileLabel As System.Windows.Forms.Label
    Friend WithEvents SwapPlayerBox As System.Windows.Forms.GroupBox
    Friend WithEvents SwapWithBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PlayerSelectionBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents SwapModelBox As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ModelSelectionBox As System.Windows.Forms.ComboBox
    Friend WithEvents SwapWithBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SaveFileButton As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Hashes As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' DoWork of a BackgroundWorker runs off the UI thread, so form controls should only be updated
    ''' from ProgressChanged or RunWorkerCompleted.
    ''' </summary>
    Friend WithEvents Replacer As System.ComponentModel.BackgroundWorker

    Dim StrUtils As New Utils
    'init variables
    Dim search As String
    Dim WhichBox As Integer = 0
    ''' <summary>
    ''' These are held as eight-character uppercase hex text, not as numbers or bytes.
    ''' </summary>
    Dim michael As String = "0D7114C9"
    Dim franklin As String = "9B22DBAF"
    Dim trevor As String = "9B810FA2"
    Dim found As String
    ''' <summary>
    ''' This stays Nothing until a file is read into it.
    ''' </summary>
    Dim file As Byte()
    Dim finishcode As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is always disposed, even if disposing the
        ' components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
