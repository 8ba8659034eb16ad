' Stands in for Infragistics.Win.Misc (Infragistics NetAdvantage for WinForms): UltraButton and UltraLabel,
' on the WinForms Button and Label.

Imports Infragistics.Win

Namespace Infragistics.Win.Misc

    Public Class UltraButton
        Inherits Button

        Private mAppearance As Appearance
        Private mShowFocusRect As Boolean = True

        ''' <summary>Takes over the appearance's colours, image (an ImageList index or an Image) and alignment.</summary>
        Public Property Appearance As Appearance
            Get
                Return mAppearance
            End Get
            Set(value As Appearance)
                mAppearance = value
                If value Is Nothing Then Return
                If Not value.ForeColor.IsEmpty Then ForeColor = value.ForeColor
                If Not value.BackColor.IsEmpty Then BackColor = value.BackColor
                If TypeOf value.Image Is Integer Then
                    ImageIndex = CInt(value.Image)
                ElseIf TypeOf value.Image Is Image Then
                    Image = CType(value.Image, Image)
                End If
                ImageAlign = value.ToContentAlignment(value.ImageHAlign, VAlign.Default, ImageAlign)
                TextAlign = value.ToContentAlignment(value.TextHAlign, value.TextVAlign, TextAlign)
            End Set
        End Property

        Public Property ButtonStyle As UIElementButtonStyle
            Get
                Return If(FlatStyle = FlatStyle.Popup, UIElementButtonStyle.Popup, UIElementButtonStyle.Default)
            End Get
            Set(value As UIElementButtonStyle)
                FlatStyle = If(value = UIElementButtonStyle.Popup, FlatStyle.Popup, FlatStyle.Standard)
            End Set
        End Property

        Public Property ShowFocusRect As Boolean
            Get
                Return mShowFocusRect
            End Get
            Set(value As Boolean)
                mShowFocusRect = value
                Invalidate()
            End Set
        End Property

        Protected Overrides ReadOnly Property ShowFocusCues As Boolean
            Get
                Return mShowFocusRect AndAlso MyBase.ShowFocusCues
            End Get
        End Property

        ''' <summary>The outline drawn round the default button; kept, the WinForms button draws its own.</summary>
        Public Property ShowOutline As Boolean = True

        Public Property SupportThemes As Boolean
            Get
                Return UseVisualStyleBackColor
            End Get
            Set(value As Boolean)
                UseVisualStyleBackColor = value
            End Set
        End Property
    End Class

    ''' <summary>A label that takes over an Appearance and draws the outer and inner border styles.</summary>
    Public Class UltraLabel
        Inherits Label

        Private mAppearance As Appearance
        Private mOuter As UIElementBorderStyle
        Private mInner As UIElementBorderStyle

        Public Property Appearance As Appearance
            Get
                Return mAppearance
            End Get
            Set(value As Appearance)
                mAppearance = value
                If value Is Nothing Then Return
                If Not value.ForeColor.IsEmpty Then ForeColor = value.ForeColor
                If Not value.BackColor.IsEmpty Then BackColor = value.BackColor
                TextAlign = value.ToContentAlignment(value.TextHAlign, value.TextVAlign, TextAlign)
                Invalidate()
            End Set
        End Property

        Public Property BorderStyleOuter As UIElementBorderStyle
            Get
                Return mOuter
            End Get
            Set(value As UIElementBorderStyle)
                mOuter = value
                UpdatePadding()
                Invalidate()
            End Set
        End Property

        Public Property BorderStyleInner As UIElementBorderStyle
            Get
                Return mInner
            End Get
            Set(value As UIElementBorderStyle)
                mInner = value
                UpdatePadding()
                Invalidate()
            End Set
        End Property

        ''' <summary>Keeps the text inside the borders.</summary>
        Private Sub UpdatePadding()
            Dim w As Integer = If(mOuter = UIElementBorderStyle.Default OrElse mOuter = UIElementBorderStyle.None, 0, 1) + If(mInner = UIElementBorderStyle.Default OrElse mInner = UIElementBorderStyle.None, 0, 1)
            Padding = New Padding(w + 1)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim r As Rectangle = ClientRectangle
            DrawBorder(e.Graphics, r, mOuter)
            If mOuter <> UIElementBorderStyle.Default AndAlso mOuter <> UIElementBorderStyle.None Then r.Inflate(-1, -1)
            DrawBorder(e.Graphics, r, mInner)
        End Sub

        Private Sub DrawBorder(g As Graphics, r As Rectangle, style As UIElementBorderStyle)
            Select Case style
                Case UIElementBorderStyle.Solid
                    Dim c As Color = If(mAppearance Is Nothing OrElse mAppearance.BorderColor.IsEmpty, SystemColors.ControlDark, mAppearance.BorderColor)
                    ControlPaint.DrawBorder(g, r, c, ButtonBorderStyle.Solid)
                Case UIElementBorderStyle.InsetSoft
                    ControlPaint.DrawBorder3D(g, r, Border3DStyle.SunkenOuter)
                Case UIElementBorderStyle.RaisedSoft
                    ControlPaint.DrawBorder3D(g, r, Border3DStyle.RaisedInner)
            End Select
        End Sub
    End Class

End Namespace
