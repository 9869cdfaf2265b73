Imports System.ComponentModel
Imports System.Globalization

''' <summary>
''' Provides functionality to convert a <see cref="GradientOptions" /> object to/from a string.
''' </summary>
''' <remarks>
'''Purpose: Provides functionality to convert a <see cref="GradientOptions" /> object to/from a string.
'''Usage: Used by the design-time environment.
''' </remarks>
Public Class GradientOptionsConverter
    Inherits ExpandableObjectConverter

#Region "Public Methods"

    ''' <param name="context">An <see cref="T:System.ComponentModel.ITypeDescriptorContext"/> that provides a format context.</param>
    ''' <param name="sourceType">A <see cref="T:System.Type"/> that represents the type you want to convert from.</param>
    ''' <returns>True if this converter can perform the conversion; otherwise, false.</returns>
    ''' <remarks>An overloaded method.</remarks>
    Public Overloads Overrides Function [CanConvertFrom](ByVal context As ITypeDescriptorContext, _
                                                         ByVal sourceType As Type) As Boolean
        ' Only strings are parsed here. Other source types are left to the base converter.
        If sourceType Is GetType(String) Then
            Return True
        End If

        Return MyBase.CanConvertFrom(context, sourceType)
    End Function

    ''' <summary>
    ''' Converts the given object to the type of this converter, using the specified context and culture information.
    ''' </summary>
    ''' <param name="context">An <see cref="T:System.ComponentModel.ITypeDescriptorContext"/> that provides a format context.</param>
    ''' <param name="culture">The <see cref="T:System.Globalization.CultureInfo"/> to use as the current culture.</param>
    ''' <param name="value">The <see cref="T:System.Object"/> to convert.</param> 
    ''' <returns>An <see cref="T:System.Object"/> that represents the converted value.</returns>
    ''' <remarks>An overloaded method.</remarks>
    Public Overloads Overrides Function [ConvertFrom](ByVal context As ITypeDescriptorContext, _
                                                      ByVal culture As CultureInfo, _
                                                      ByVal value As Object) As Object
        If TypeOf value Is String Then
            Try
                Dim InitialValue As String = value.ToString
                Dim CodeStrings() As String
                Dim ValueStrings() As String

                Dim Converter As Object 'Temp variable to hold the color converter.

                ' A new instance is built on each call, so nothing carries over between
                ' conversions.
                Dim options As New GradientOptions 'Construct the element instance.

                ' Expected form is "flag;start;end;mode", for example "True;Red;0,0,255;Vertical".
                ' Anything after the fourth part is ignored.
                CodeStrings = InitialValue.Split(";"c) 'Divide the code in parts.

                If Not IsNothing(CodeStrings) Then
                    If Not IsNothing(CodeStrings(0)) Then
                        options.Background = Convert.ToBoolean(CodeStrings(0))
                    End If

                    ' If the part splits into 2 or 5 or more values, no case matches and
                    ' StartColor keeps its value from the new GradientOptions.
                    If Not IsNothing(CodeStrings(1)) Then 'Check for a start value.
                        ValueStrings = CodeStrings(1).Split(","c) 'Divide the string into color components.

                        'Check for the common forms.
                        Select Case ValueStrings.Length
                            ' A single part is handed whole to ColorConverter as a colour name,
                            ' such as "Red".
                            Case 1 'Name
                                Converter = New System.Drawing.ColorConverter() 'Dimension the temp variable.
                                options.StartColor = Converter.ConvertFromString(CodeStrings(1)) 'Invoke the Color converter.

                                Exit Select 'Break out of the Select.
                            ' Three values are red, green and blue with alpha fixed at 255, so
                            ' "0,0,255" gives opaque blue.
                            Case 3 'RGB
                                options.StartColor = System.Drawing.Color.FromArgb(255, CInt(ValueStrings(0)), CInt(ValueStrings(1)), CInt(ValueStrings(2))) 'Read the value. 

                                Exit Select 'Break out of the Select.
                            ' The first of the four values is alpha, so "128,255,0,0" gives
                            ' half-transparent red.
                            Case 4 'RGBA
                                options.StartColor = System.Drawing.Color.FromArgb(CInt(ValueStrings(0)), CInt(ValueStrings(1)), CInt(ValueStrings(2)), CInt(ValueStrings(3))) 'Read the value.

                                Exit Select 'Break out of the Select.
                        End Select
                    End If

                    If Not IsNothing(CodeStrings(2)) Then 'Check for an end value.
                        ValueStrings = CodeStrings(2).Split(","c) 'Divide the string into color components.

                        'Check for the common forms.
                        Select Case ValueStrings.Length
                            Case 1 'Name
                                Converter = New System.Drawing.ColorConverter() 'Dimension the temp variable.
                                options.EndColor = Converter.ConvertFromString(CodeStrings(2)) 'Invoke the Color converter.

                                Exit Select 'Break out of the Select.
                            Case 3 'RGB
                                options.EndColor = System.Drawing.Color.FromArgb(255, CInt(ValueStrings(0)), CInt(ValueStrings(1)), CInt(ValueStrings(2))) 'Read the value.

                                Exit Select 'Break out of the Select.
                            Case 4 'RGBA
                                options.EndColor = System.Drawing.Color.FromArgb(CInt(ValueStrings(0)), CInt(ValueStrings(1)), CInt(ValueStrings(2)), CInt(ValueStrings(3))) 'Read the value.

                                Exit Select 'Break out of the Select.
                        End Select
                    End If

                    If Not IsNothing(Trim(CodeStrings(3))) Then 'Check for a mode.
                        CodeStrings(3) = Trim(CodeStrings(3))
                        ' The match ignores case, so "vertical" gives Vertical. Enum.Parse also
                        ' accepts a number, so "1" gives Vertical.
                        options.Orientation = CType(System.Enum.Parse(GetType(Drawing2D.LinearGradientMode), CodeStrings(3), True), Drawing2D.LinearGradientMode)
                    End If
                End If

                Return options 'Return the instance.
            Catch ex As Exception 'Catch the conversion exception.
                ' Any failure ends here and is rethrown as ArgumentException with the inner
                ' message appended. Causes include fewer than four parts, a flag that is not a
                ' Boolean, a non-numeric component, a component outside 0 to 255, or an unknown
                ' mode name.
                Throw New ArgumentException("'" & value & "' cannot be converted to GradientOptions." & ex.Message) 'Throw an exception. 
            End Try
        End If

        Return MyBase.ConvertFrom(context, culture, value)
    End Function
#End Region

End Class
