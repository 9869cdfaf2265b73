Imports System.ComponentModel

''' <summary>
''' Describes the gradient a <see cref="CustomButton" /> paints as its background.
''' </summary>
''' <remarks>
'''Purpose: Holds the gradient settings of a button, such as "True;Red;0,0,255;Vertical".
'''Usage: Converted to/from a string by <see cref="GradientOptionsConverter" />.
''' </remarks>
<TypeConverter(GetType(GradientOptionsConverter))> _
Public Class GradientOptions

#Region "Public Properties"

    ''' <summary>True to paint the gradient instead of the plain background color.</summary>
    Public Property Background As Boolean

    ''' <summary>The color the gradient starts with.</summary>
    Public Property StartColor As Color

    ''' <summary>The color the gradient ends with.</summary>
    Public Property EndColor As Color

    ''' <summary>The direction of the gradient.</summary>
    Public Property Orientation As Drawing2D.LinearGradientMode

#End Region

End Class
