<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ImgTag1 = New TestTaldaNixOfWA.imgTag
        Me.LabelTag1 = New TestTaldaNixOfWA.labelTag
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button1.Location = New System.Drawing.Point(74, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(116, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Get HTML5 Codes"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ImgTag1
        '
        Me.ImgTag1.faceAutoPaint = True
        Me.ImgTag1.Location = New System.Drawing.Point(74, 142)
        Me.ImgTag1.Name = "ImgTag1"
        Me.ImgTag1.Size = New System.Drawing.Size(116, 83)
        Me.ImgTag1.TabIndex = 2
        '
        'LabelTag1
        '
        Me.LabelTag1.faceAutoPaint = True
        Me.LabelTag1.Location = New System.Drawing.Point(74, 65)
        Me.LabelTag1.Name = "LabelTag1"
        Me.LabelTag1.Size = New System.Drawing.Size(116, 71)
        Me.LabelTag1.TabIndex = 1
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(292, 273)
        Me.Controls.Add(Me.ImgTag1)
        Me.Controls.Add(Me.LabelTag1)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Form2"
        Me.Text = "Form2"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents LabelTag1 As TestTaldaNixOfWA.labelTag
    Friend WithEvents ImgTag1 As TestTaldaNixOfWA.imgTag
End Class
