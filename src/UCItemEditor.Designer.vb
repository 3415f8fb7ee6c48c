<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UCItemEditor
    Inherits System.Windows.Forms.UserControl

#Region " Designer générateur de composants "

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Not (components Is Nothing) Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.panDraw = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'panDraw
        '
        Me.panDraw.BackColor = System.Drawing.Color.White
        Me.panDraw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDraw.Location = New System.Drawing.Point(0, 0)
        Me.panDraw.MinimumSize = New System.Drawing.Size(200, 200)
        Me.panDraw.Name = "panDraw"
        Me.panDraw.Size = New System.Drawing.Size(200, 200)
        Me.panDraw.TabIndex = 0
        '
        'UCItemEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.Controls.Add(Me.panDraw)
        Me.Name = "UCItemEditor"
        Me.Size = New System.Drawing.Size(200, 200)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents panDraw As System.Windows.Forms.Panel

#End Region

End Class
