Option Strict On
Option Explicit On

#Region " Version History "

'
' ------------------------------------------------
'
'  Version 1.0
' -------------
'  Small bugfixes and modifications.
'
'
' ------------------------------------------------
'

#End Region

#Region " Notes About The Code "

'
' No notes available.
'

#End Region

#Region " Namespaces "

Imports System

#End Region

#Region " Namespace Declaration "
Namespace Org.Mentalis.Multimedia
#End Region

#Region " Class MediaException "

'''<summary>
'''An exception that occurs when a problem arises in the media control.
'''</summary>
Public Class MediaException
	Inherits Exception

#Region " Class Constructors "

	'''<summary>
	'''Constructs a new media exception object.
	'''</summary>
	Public Sub New()
		' Message used when no detail is supplied.
		MyBase.New("An error occured while accessing the media file.")
	End Sub

	'''<summary>
	'''Constructs a new media exception object.
	'''</summary>
	'''<param name="Message">The exception's message.</param>
	Public Sub New(ByVal Message As String)
		MyBase.New(Message)
	End Sub

#End Region

#Region " Class Methods "

	'''<summary>
	'''Returns a string which represents the object instance.
	'''</summary>
	'''<returns>A String which represents the object instance.</returns>
	Public Overrides Function ToString() As String
		' StackTrace is Nothing until the exception is thrown. An unthrown instance therefore
		' yields the message followed by a single space.
		Return ("MediaException: " & Message & " " & StackTrace)
	End Function

#End Region

End Class

#End Region

#Region " End Namespace "
End Namespace
#End Region
