<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_updates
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_updates))
        Me.pn_DownloadUpdate = New System.Windows.Forms.Panel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lbl_counter = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.lbl_Total = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.pn_updtodate = New System.Windows.Forms.Panel()
        Me.btn_okUpToDate = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lbl_newVersion = New System.Windows.Forms.Label()
        Me.pn_newAvilable = New System.Windows.Forms.Panel()
        Me.lbl_CurrentVersion = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.pn_InstallVersion = New System.Windows.Forms.Panel()
        Me.lbl_latestVersion = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lb_install = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.pn_DownloadUpdate.SuspendLayout()
        Me.pn_updtodate.SuspendLayout()
        Me.pn_newAvilable.SuspendLayout()
        Me.pn_InstallVersion.SuspendLayout()
        Me.SuspendLayout()
        '
        'pn_DownloadUpdate
        '
        Me.pn_DownloadUpdate.Controls.Add(Me.ProgressBar1)
        Me.pn_DownloadUpdate.Controls.Add(Me.lbl_counter)
        Me.pn_DownloadUpdate.Controls.Add(Me.Button5)
        Me.pn_DownloadUpdate.Controls.Add(Me.lbl_Total)
        Me.pn_DownloadUpdate.Controls.Add(Me.Label6)
        Me.pn_DownloadUpdate.Controls.Add(Me.Label7)
        Me.pn_DownloadUpdate.Location = New System.Drawing.Point(490, 286)
        Me.pn_DownloadUpdate.Name = "pn_DownloadUpdate"
        Me.pn_DownloadUpdate.Size = New System.Drawing.Size(476, 200)
        Me.pn_DownloadUpdate.TabIndex = 3
        Me.pn_DownloadUpdate.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(96, 107)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(285, 22)
        Me.ProgressBar1.TabIndex = 79
        '
        'lbl_counter
        '
        Me.lbl_counter.Font = New System.Drawing.Font("Futura Md BT", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_counter.ForeColor = System.Drawing.Color.White
        Me.lbl_counter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_counter.Location = New System.Drawing.Point(4, 109)
        Me.lbl_counter.Name = "lbl_counter"
        Me.lbl_counter.Size = New System.Drawing.Size(87, 19)
        Me.lbl_counter.TabIndex = 78
        Me.lbl_counter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button5
        '
        Me.Button5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button5.BackColor = System.Drawing.Color.DimGray
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(198, 160)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(81, 25)
        Me.Button5.TabIndex = 77
        Me.Button5.Text = "CANCEL"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'lbl_Total
        '
        Me.lbl_Total.Font = New System.Drawing.Font("Futura Md BT", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Total.ForeColor = System.Drawing.Color.White
        Me.lbl_Total.Location = New System.Drawing.Point(384, 109)
        Me.lbl_Total.Name = "lbl_Total"
        Me.lbl_Total.Size = New System.Drawing.Size(87, 19)
        Me.lbl_Total.TabIndex = 76
        Me.lbl_Total.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Futura Md BT", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.Location = New System.Drawing.Point(51, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(372, 32)
        Me.Label6.TabIndex = 74
        Me.Label6.Text = "Please wait until the update is completely downloaded." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Once finished we'll pro" & 
    "mpt for installation actions."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(132, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(212, 18)
        Me.Label7.TabIndex = 73
        Me.Label7.Text = "DOWNLOADING UPDATE"
        '
        'Button6
        '
        Me.Button6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button6.BackColor = System.Drawing.Color.Green
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Location = New System.Drawing.Point(993, 460)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(72, 25)
        Me.Button6.TabIndex = 75
        Me.Button6.Text = "OK"
        Me.Button6.UseVisualStyleBackColor = False
        Me.Button6.Visible = False
        '
        'Button3
        '
        Me.Button3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button3.BackColor = System.Drawing.Color.DimGray
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(253, 160)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(81, 25)
        Me.Button3.TabIndex = 71
        Me.Button3.Text = "CANCEL"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'pn_updtodate
        '
        Me.pn_updtodate.Controls.Add(Me.btn_okUpToDate)
        Me.pn_updtodate.Controls.Add(Me.Label23)
        Me.pn_updtodate.Controls.Add(Me.Label27)
        Me.pn_updtodate.Location = New System.Drawing.Point(0, 0)
        Me.pn_updtodate.Name = "pn_updtodate"
        Me.pn_updtodate.Size = New System.Drawing.Size(476, 200)
        Me.pn_updtodate.TabIndex = 2
        Me.pn_updtodate.Visible = False
        '
        'btn_okUpToDate
        '
        Me.btn_okUpToDate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_okUpToDate.BackColor = System.Drawing.Color.Green
        Me.btn_okUpToDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_okUpToDate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_okUpToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_okUpToDate.ForeColor = System.Drawing.Color.White
        Me.btn_okUpToDate.Location = New System.Drawing.Point(202, 160)
        Me.btn_okUpToDate.Name = "btn_okUpToDate"
        Me.btn_okUpToDate.Size = New System.Drawing.Size(72, 25)
        Me.btn_okUpToDate.TabIndex = 61
        Me.btn_okUpToDate.Text = "OK"
        Me.btn_okUpToDate.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Futura Md BT", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label23.Location = New System.Drawing.Point(98, 76)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(281, 49)
        Me.Label23.TabIndex = 60
        Me.Label23.Text = "You already have the latest version of our software installed in your system." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "No synchroni" & 
    "zation required"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(96, 10)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(284, 18)
        Me.Label27.TabIndex = 59
        Me.Label27.Text = "YOUR SOFTWARE IS UP TO DATE"
        '
        'lbl_newVersion
        '
        Me.lbl_newVersion.AutoSize = True
        Me.lbl_newVersion.BackColor = System.Drawing.Color.Transparent
        Me.lbl_newVersion.Font = New System.Drawing.Font("Futura Md BT", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_newVersion.ForeColor = System.Drawing.Color.White
        Me.lbl_newVersion.Location = New System.Drawing.Point(71, 73)
        Me.lbl_newVersion.Name = "lbl_newVersion"
        Me.lbl_newVersion.Size = New System.Drawing.Size(40, 16)
        Me.lbl_newVersion.TabIndex = 72
        Me.lbl_newVersion.Text = "1.1.1"
        Me.lbl_newVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pn_newAvilable
        '
        Me.pn_newAvilable.Controls.Add(Me.lbl_newVersion)
        Me.pn_newAvilable.Controls.Add(Me.Button3)
        Me.pn_newAvilable.Controls.Add(Me.lbl_CurrentVersion)
        Me.pn_newAvilable.Controls.Add(Me.Button4)
        Me.pn_newAvilable.Controls.Add(Me.Label3)
        Me.pn_newAvilable.Controls.Add(Me.Label4)
        Me.pn_newAvilable.Location = New System.Drawing.Point(-5, 286)
        Me.pn_newAvilable.Name = "pn_newAvilable"
        Me.pn_newAvilable.Size = New System.Drawing.Size(476, 200)
        Me.pn_newAvilable.TabIndex = 4
        Me.pn_newAvilable.Visible = False
        '
        'lbl_CurrentVersion
        '
        Me.lbl_CurrentVersion.AutoSize = True
        Me.lbl_CurrentVersion.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CurrentVersion.Font = New System.Drawing.Font("Futura Md BT", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CurrentVersion.ForeColor = System.Drawing.Color.White
        Me.lbl_CurrentVersion.Location = New System.Drawing.Point(308, 58)
        Me.lbl_CurrentVersion.Name = "lbl_CurrentVersion"
        Me.lbl_CurrentVersion.Size = New System.Drawing.Size(40, 16)
        Me.lbl_CurrentVersion.TabIndex = 70
        Me.lbl_CurrentVersion.Text = "1.1.1"
        Me.lbl_CurrentVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button4
        '
        Me.Button4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button4.BackColor = System.Drawing.Color.Green
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(143, 160)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(72, 25)
        Me.Button4.TabIndex = 69
        Me.Button4.Text = "OK"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Futura Md BT", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.Location = New System.Drawing.Point(37, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(385, 69)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "Your version installed is:       " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A             version is currently ava" & 
    "ilable for download." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Would you like to start download now?"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(135, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(207, 18)
        Me.Label4.TabIndex = 67
        Me.Label4.Text = "NEW UPDATE AVILABLE"
        '
        'Button2
        '
        Me.Button2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button2.BackColor = System.Drawing.Color.DimGray
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(253, 160)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(81, 25)
        Me.Button2.TabIndex = 66
        Me.Button2.Text = "CANCEL"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'pn_InstallVersion
        '
        Me.pn_InstallVersion.Controls.Add(Me.Button2)
        Me.pn_InstallVersion.Controls.Add(Me.lbl_latestVersion)
        Me.pn_InstallVersion.Controls.Add(Me.Button1)
        Me.pn_InstallVersion.Controls.Add(Me.Label1)
        Me.pn_InstallVersion.Controls.Add(Me.lb_install)
        Me.pn_InstallVersion.Location = New System.Drawing.Point(506, 10)
        Me.pn_InstallVersion.Name = "pn_InstallVersion"
        Me.pn_InstallVersion.Size = New System.Drawing.Size(476, 200)
        Me.pn_InstallVersion.TabIndex = 5
        Me.pn_InstallVersion.Visible = False
        '
        'lbl_latestVersion
        '
        Me.lbl_latestVersion.AutoSize = True
        Me.lbl_latestVersion.Font = New System.Drawing.Font("Futura Md BT", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_latestVersion.ForeColor = System.Drawing.Color.White
        Me.lbl_latestVersion.Location = New System.Drawing.Point(335, 56)
        Me.lbl_latestVersion.Name = "lbl_latestVersion"
        Me.lbl_latestVersion.Size = New System.Drawing.Size(40, 16)
        Me.lbl_latestVersion.TabIndex = 65
        Me.lbl_latestVersion.Text = "1.1.1"
        Me.lbl_latestVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button1.BackColor = System.Drawing.Color.Green
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(143, 160)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 25)
        Me.Button1.TabIndex = 64
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Futura Md BT", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Location = New System.Drawing.Point(70, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(337, 88)
        Me.Label1.TabIndex = 63
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lb_install
        '
        Me.lb_install.AutoSize = True
        Me.lb_install.BackColor = System.Drawing.Color.Transparent
        Me.lb_install.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_install.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lb_install.Location = New System.Drawing.Point(135, 10)
        Me.lb_install.Name = "lb_install"
        Me.lb_install.Size = New System.Drawing.Size(206, 18)
        Me.lb_install.TabIndex = 62
        Me.lb_install.Text = "INSTALL NEW VERSION"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Futura Bk BT", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox1.Location = New System.Drawing.Point(50, 206)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(371, 19)
        Me.CheckBox1.TabIndex = 76
        Me.CheckBox1.Text = "Don't check for updates automatically at the beggining"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'frm_updates
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(107, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1059, 504)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.pn_DownloadUpdate)
        Me.Controls.Add(Me.pn_updtodate)
        Me.Controls.Add(Me.pn_newAvilable)
        Me.Controls.Add(Me.pn_InstallVersion)
        Me.Controls.Add(Me.Button6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frm_updates"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "UPDATES"
        Me.TopMost = True
        Me.pn_DownloadUpdate.ResumeLayout(False)
        Me.pn_DownloadUpdate.PerformLayout()
        Me.pn_updtodate.ResumeLayout(False)
        Me.pn_updtodate.PerformLayout()
        Me.pn_newAvilable.ResumeLayout(False)
        Me.pn_newAvilable.PerformLayout()
        Me.pn_InstallVersion.ResumeLayout(False)
        Me.pn_InstallVersion.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pn_DownloadUpdate As Panel
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents lbl_counter As Label
    Friend WithEvents Button5 As Button
    Friend WithEvents lbl_Total As Label
    Friend WithEvents Button6 As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Button3 As Button
    Friend WithEvents pn_updtodate As Panel
    Friend WithEvents btn_okUpToDate As Button
    Friend WithEvents Label23 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents lbl_newVersion As Label
    Friend WithEvents pn_newAvilable As Panel
    Friend WithEvents lbl_CurrentVersion As Label
    Friend WithEvents Button4 As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents pn_InstallVersion As Panel
    Friend WithEvents lbl_latestVersion As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents lb_install As Label
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents CheckBox1 As CheckBox
End Class
