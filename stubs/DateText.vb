' Stand-in for the DateText control library, which is not here: a plain date box with only
' the members the forms use. Value and Text are always yyyy-MM-dd.
Namespace Global.DateText

    Public Class DateTxt
        Inherits System.Windows.Forms.UserControl

        Public Event XY_ChangeSelectedValue()
        Private WithEvents dtp As New System.Windows.Forms.DateTimePicker

        Public Sub New()
            dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            dtp.CustomFormat = "yyyy-MM-dd"
            dtp.Dock = System.Windows.Forms.DockStyle.Fill
            Controls.Add(dtp)
        End Sub

        Public Property Value() As String
            Get
                Return Format(dtp.Value, "yyyy-MM-dd")
            End Get
            Set(ByVal value As String)
                dtp.Value = CDate(value).Date
            End Set
        End Property

        Public Overrides Property Text() As String
            Get
                Return Value
            End Get
            Set(ByVal value As String)
                Me.Value = value
            End Set
        End Property

        Public Property 背景色() As System.Drawing.Color
            Get
                Return dtp.BackColor
            End Get
            Set(ByVal value As System.Drawing.Color)
                If Not value.IsEmpty Then dtp.BackColor = value
            End Set
        End Property

        Private Sub dtp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp.ValueChanged
            RaiseEvent XY_ChangeSelectedValue()
        End Sub
    End Class

End Namespace
