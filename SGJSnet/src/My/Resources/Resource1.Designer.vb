Option Strict On
Option Explicit On


Namespace My.Resources

    '''<summary>
    '''  The strings that the forms' designers read (Resource1.resx).
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Class Resource1

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("SGJSnet.Resource1", GetType(Resource1).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  The empty text that the designers give as an editor's starting value, a button's caption and tooltip, and a Tag.
        '''</summary>
        Friend Shared ReadOnly Property pkpmcn() As String
            Get
                Return ResourceManager.GetString("pkpmcn", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Like pkpmcn: the empty starting value, caption and tooltip of some editors and glyph buttons.
        '''</summary>
        Friend Shared ReadOnly Property solvalin() As String
            Get
                Return ResourceManager.GetString("solvalin", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
