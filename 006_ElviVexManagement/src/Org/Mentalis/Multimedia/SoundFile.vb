Imports System

Namespace Org.Mentalis.Multimedia
    '''<summary>
    '''A class that acts as a wrapper over a real sound file.
    '''</summary>
    Public Class SoundFile
        Inherits MediaFile

        '''<summary>
        '''The default constructor which initializes the sound file object.
        '''</summary>
        '''<param name="fileName">The filename of the sound clip.</param>
        '''<remarks>Throws an ApplicationException exception if the given the file is not accessible in any way.</remarks>
        Public Sub New(ByVal fileName As String)
            MyBase.New(fileName)
            ' "ms" selects millisecond units for MCI time values.
            TimeFormat = "ms"
        End Sub


        '''<summary>
        '''Gets the Open string to pass to the MCI device in order to open the appropriate file.
        '''</summary>
        '''<returns>The Open string.</returns>
        Protected Overrides Function GetOpenString() As String
            ' Every clip opens with the MPEGVideo device type. AliasName is the name later MCI
            ' commands use for this instance.
            Return "OPEN """ & File & """ TYPE MPEGVideo ALIAS " & AliasName
        End Function
    End Class

End Namespace
