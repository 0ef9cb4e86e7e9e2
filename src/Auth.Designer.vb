<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Auth
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Auth))
        Me.txtPIN = New System.Windows.Forms.TextBox
        Me.btnRegist = New System.Windows.Forms.Button
        Me.btnOAuth = New System.Windows.Forms.Button
        Me.lblPIN = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtPIN
        '
        Me.txtPIN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPIN.Location = New System.Drawing.Point(47, 41)
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.Size = New System.Drawing.Size(139, 19)
        Me.txtPIN.TabIndex = 6
        Me.txtPIN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnRegist
        '
        Me.btnRegist.Location = New System.Drawing.Point(12, 66)
        Me.btnRegist.Name = "btnRegist"
        Me.btnRegist.Size = New System.Drawing.Size(86, 23)
        Me.btnRegist.TabIndex = 5
        Me.btnRegist.Text = "認証"
        Me.btnRegist.UseVisualStyleBackColor = True
        '
        'btnOAuth
        '
        Me.btnOAuth.Location = New System.Drawing.Point(12, 12)
        Me.btnOAuth.Name = "btnOAuth"
        Me.btnOAuth.Size = New System.Drawing.Size(174, 23)
        Me.btnOAuth.TabIndex = 4
        Me.btnOAuth.Text = "OAuth認証ページの表示"
        Me.btnOAuth.UseVisualStyleBackColor = True
        '
        'lblPIN
        '
        Me.lblPIN.AutoSize = True
        Me.lblPIN.Location = New System.Drawing.Point(12, 44)
        Me.lblPIN.Name = "lblPIN"
        Me.lblPIN.Size = New System.Drawing.Size(29, 12)
        Me.lblPIN.TabIndex = 7
        Me.lblPIN.Text = "PIN："
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(104, 66)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(84, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Auth
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(198, 110)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblPIN)
        Me.Controls.Add(Me.txtPIN)
        Me.Controls.Add(Me.btnRegist)
        Me.Controls.Add(Me.btnOAuth)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Auth"
        Me.Text = "OAuth認証"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPIN As System.Windows.Forms.TextBox
    Friend WithEvents btnRegist As System.Windows.Forms.Button
    Friend WithEvents btnOAuth As System.Windows.Forms.Button
    Friend WithEvents lblPIN As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
