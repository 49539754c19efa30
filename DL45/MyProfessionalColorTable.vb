''' <summary>
''' Supplies custom colors to a professional ToolStrip renderer: selected menu items are green,
''' pressed items use a red-to-pink gradient, and separators are red on the dark side and pink on
''' the light side. Every other color falls back to the base table's defaults.
''' </summary>
Public Class MyProfessionalColorTable
    Inherits ProfessionalColorTable
    ' Override properties

    Public Overrides ReadOnly Property MenuItemSelected() As Color
        Get
            Return Color.Green
        End Get
    End Property

    Public Overrides ReadOnly Property MenuItemPressedGradientBegin() As Color
        Get
            Return Color.Red
        End Get
    End Property

    Public Overrides ReadOnly Property MenuItemPressedGradientEnd() As Color
        Get
            Return Color.Pink
        End Get
    End Property

    Public Overrides ReadOnly Property SeparatorDark() As Color
        Get
            Return Color.Red
        End Get
    End Property

    Public Overrides ReadOnly Property SeparatorLight() As Color
        Get
            Return Color.Pink
        End Get
    End Property

End Class
