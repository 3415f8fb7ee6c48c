' Plain stand-ins for the host's utility controls (namespace LMUtilRes11).
Namespace LMUtilRes11

    ''' <summary>A separator line, shadowed below.</summary>
    Public Class LMShadowLine
        Inherits Control

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim y As Integer = Height \ 2
            e.Graphics.DrawLine(SystemPens.ControlDark, 0, y, Width, y)
            e.Graphics.DrawLine(SystemPens.ControlLightLight, 0, y + 1, Width, y + 1)
        End Sub
    End Class

    ''' <summary>Nine positions of a text in its box, 0 top left to 8 bottom right, row by row.</summary>
    Public Class LMTextPos
        Inherits UserControl

        Private m_buttons(8) As RadioButton

        Public Sub New()
            Dim t As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 3, .RowCount = 3}
            For i As Integer = 0 To 8
                m_buttons(i) = New RadioButton With {.AutoSize = True}
                t.Controls.Add(m_buttons(i), i Mod 3, i \ 3)
            Next
            Controls.Add(t)
        End Sub

        Public Property Position As Integer
            Get
                Return Array.FindIndex(m_buttons, Function(b) b.Checked)
            End Get
            Set(ByVal value As Integer)
                m_buttons(value).Checked = True
            End Set
        End Property
    End Class

    Public Class LMPathBox
        Inherits TextBox
    End Class

End Namespace
