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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.btStart = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtPicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblRest = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.pig1 = New System.Windows.Forms.PictureBox()
        CType(Me.pig1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btStart
        '
        Me.btStart.BackColor = System.Drawing.Color.SteelBlue
        Me.btStart.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btStart.ForeColor = System.Drawing.Color.White
        Me.btStart.Location = New System.Drawing.Point(229, 21)
        Me.btStart.Name = "btStart"
        Me.btStart.Size = New System.Drawing.Size(77, 31)
        Me.btStart.TabIndex = 0
        Me.btStart.Text = "Iniciar"
        Me.btStart.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(195, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Quando deseja que me desligue?"
        '
        'dtPicker1
        '
        Me.dtPicker1.CustomFormat = "HH:mm:ss   -   dd-MM-yyyy"
        Me.dtPicker1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtPicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtPicker1.Location = New System.Drawing.Point(12, 30)
        Me.dtPicker1.MaxDate = New Date(2050, 12, 31, 0, 0, 0, 0)
        Me.dtPicker1.Name = "dtPicker1"
        Me.dtPicker1.Size = New System.Drawing.Size(192, 22)
        Me.dtPicker1.TabIndex = 2
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'lblRest
        '
        Me.lblRest.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblRest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRest.ForeColor = System.Drawing.Color.White
        Me.lblRest.Location = New System.Drawing.Point(12, 55)
        Me.lblRest.Name = "lblRest"
        Me.lblRest.Size = New System.Drawing.Size(294, 40)
        Me.lblRest.TabIndex = 8
        Me.lblRest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblRest.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(187, 105)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(123, 13)
        Me.LinkLabel1.TabIndex = 9
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.sitio.example"
        '
        'pig1
        '
        Me.pig1.Image = CType(resources.GetObject("pig1.Image"), System.Drawing.Image)
        Me.pig1.Location = New System.Drawing.Point(157, 98)
        Me.pig1.Name = "pig1"
        Me.pig1.Size = New System.Drawing.Size(24, 24)
        Me.pig1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pig1.TabIndex = 10
        Me.pig1.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(315, 121)
        Me.Controls.Add(Me.pig1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.lblRest)
        Me.Controls.Add(Me.dtPicker1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btStart)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Desliga-me"
        Me.TopMost = True
        CType(Me.pig1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btStart As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtPicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblRest As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents pig1 As System.Windows.Forms.PictureBox

End Class
