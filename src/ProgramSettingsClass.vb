' Holds the program's display and behaviour settings with built-in defaults, each exposed through
' a get/set property over a private field. ToString writes the nine settable values one per line
' in a fixed order, and ReturnInformation writes the same values with labels. Clone gives a copy
' whose value fields are independent but which still shares the FontFamily object.
Imports System.Drawing.Text
Public Class ProgramSettingsClass

    ''' <summary>
    ''' Set once when the instance is created and has no setter, so callers can only read it.
    ''' </summary>
    ReadOnly _Version As String = "V.1.1B"
    Public ReadOnly Property Version() As String
        Get
            Return _Version
        End Get
    End Property


    Private _BackColor As Color = Color.White
    Public Property BackColor() As Color
        Get
            Return _BackColor
        End Get
        Set(ByVal value As Color)
            _BackColor = value
        End Set
    End Property

    Private _ForeColor As Color = Color.Black
    Public Property ForeColor() As Color
        Get
            Return _ForeColor
        End Get
        Set(ByVal value As Color)
            _ForeColor = value
        End Set
    End Property

    Private _WordWrap As Boolean = True
    Public Property WordWrap() As Boolean
        Get
            Return _WordWrap
        End Get
        Set(ByVal value As Boolean)
            _WordWrap = value
        End Set
    End Property

    ''' <summary>
    ''' Created when the class is instantiated; if this font family is not installed, the FontFamily
    ''' constructor throws an ArgumentException.
    ''' </summary>
    Private _FontFamily As New FontFamily("Microsoft Sans Serif")
    Public Property FontFamily() As FontFamily
        Get
            Return _FontFamily
        End Get
        Set(ByVal value As FontFamily)
            _FontFamily = value
        End Set
    End Property

    Private _FontSize As Single = 12
    Public Property FontSize() As Single
        Get
            Return _FontSize
        End Get
        Set(ByVal value As Single)
            _FontSize = value
        End Set
    End Property

    Private _RefreshHTMLOnCssChange As Boolean = True
    Public Property RefreshHTMLOnCssChange() As Boolean
        Get
            Return _RefreshHTMLOnCssChange
        End Get
        Set(ByVal value As Boolean)
            _RefreshHTMLOnCssChange = value
        End Set
    End Property

    Private _ReloadOnClick As Boolean = True
    Public Property ReloadOnClick() As Boolean
        Get
            Return _ReloadOnClick
        End Get
        Set(ByVal value As Boolean)
            _ReloadOnClick = value
        End Set
    End Property

    Private _SaveSettings As Boolean = True
    Public Property SaveSettings() As Boolean
        Get
            Return _SaveSettings
        End Get
        Set(ByVal value As Boolean)
            _SaveSettings = value
        End Set
    End Property

    ''' <summary>
    ''' Despite the name, this can hold either orientation; the default is Orientation.Vertical.
    ''' </summary>
    Private _VerticalSplit As Orientation = Orientation.Vertical
    Public Property VerticalSplit() As Orientation
        Get
            Return _VerticalSplit
        End Get
        Set(ByVal value As Orientation)
            _VerticalSplit = value
        End Set
    End Property

    ''' <summary>
    ''' Produces nine lines in field order, each ending with CRLF, including the last. Colours use
    ''' Color.Name, which gives a known colour name such as White or a hex ARGB string for unnamed
    ''' colours. FontSize is formatted with the current culture, so 12.5 may appear as 12,5.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return String.Concat(_BackColor.Name, vbCrLf, _
                            _ForeColor.Name, vbCrLf, _
                            _WordWrap.ToString(), vbCrLf, _
                            _FontFamily.Name, vbCrLf, _
                            _FontSize.ToString, vbCrLf, _
                            _RefreshHTMLOnCssChange.ToString(), vbCrLf, _
                            _ReloadOnClick.ToString(), vbCrLf, _
                            _SaveSettings.ToString(), vbCrLf, _
                            _VerticalSplit.ToString, vbCrLf)
    End Function

    ''' <summary>
    ''' MemberwiseClone copies every field, so the Color, Boolean, Single and Orientation values in
    ''' the copy change independently. FontFamily refers to the same object in both instances.
    ''' </summary>
    Public Function Clone() As ProgramSettingsClass
        Return DirectCast(MemberwiseClone(), ProgramSettingsClass)
    End Function

    ''' <summary>
    ''' Uses the same values and order as ToString, but each value follows a ProgramSettings.Name=
    ''' label. Version is included in neither output.
    ''' </summary>
    Public Function ReturnInformation() As String
        Return String.Concat("ProgramSettings.Backcolor= ", _BackColor.Name, _
                             vbCrLf + "ProgramSettings.ForeColor= ", _ForeColor.Name, _
                             vbCrLf + "ProgramSettings.WordWrap= ", _WordWrap.ToString(), _
                             vbCrLf + "ProgramSettings.FontFamily= ", _FontFamily.Name, _
                             vbCrLf + "ProgramSettings.FontSize= ", _FontSize.ToString, _
                             vbCrLf + "ProgramSettings.RefreshHTMLOnCssChange= ", _RefreshHTMLOnCssChange.ToString(), _
                             vbCrLf + "ProgramSettings.ReloadOnClick= ", _ReloadOnClick.ToString(), _
                             vbCrLf + "ProgramSettings.SaveSettings= ", _SaveSettings.ToString(), _
                             vbCrLf + "ProgramSettings.VerticalSplit= ", _VerticalSplit.ToString, vbCrLf)
    End Function

End Class
