Option Strict Off
Option Explicit On
Namespace xTiffLib
	''' <summary>
	''' Reads what the submit form needs from a TIFF file's header: its byte order, and the
	''' compression of the first image (tag 259 of the first IFD).
	''' </summary>
	Public Class cTiffFile
		Public FileName As String
		Public EncodingType As String
		Public CompressionType As Integer

		' "II" is Intel (little endian) byte order, "MM" Motorola (big endian).
		Public Sub GetEncoding()
			Dim Header() As Byte = ReadBytes(0, 2)
			EncodingType = ""
			If Header.Length = 2 Then
				If Header(0) = Asc("I") And Header(1) = Asc("I") Then EncodingType = "Intel"
				If Header(0) = Asc("M") And Header(1) = Asc("M") Then EncodingType = "Motorola"
			End If
		End Sub

		Public Sub GetIntelFileInfo()
			ReadFirstIFD(True)
		End Sub

		Public Sub GetMotorolaFileInfo()
			ReadFirstIFD(False)
		End Sub

		' Without a compression tag the image is uncompressed (1), as TIFF defines.
		Private Sub ReadFirstIFD(ByVal Intel As Boolean)
			Dim IFDOffset As Long
			Dim Entries As Integer
			Dim Entry() As Byte
			Dim i As Integer

			CompressionType = 1
			IFDOffset = ReadNumber(ReadBytes(4, 4), 0, 4, Intel)
			Entries = ReadNumber(ReadBytes(IFDOffset, 2), 0, 2, Intel)
			For i = 0 To Entries - 1
				Entry = ReadBytes(IFDOffset + 2 + 12 * i, 12)
				If Entry.Length < 12 Then Exit Sub
				If ReadNumber(Entry, 0, 2, Intel) = 259 Then
					' A SHORT (type 3) value sits in the first two bytes of the value field.
					If ReadNumber(Entry, 2, 2, Intel) = 3 Then
						CompressionType = ReadNumber(Entry, 8, 2, Intel)
					Else
						CompressionType = ReadNumber(Entry, 8, 4, Intel)
					End If
					Exit Sub
				End If
			Next i
		End Sub

		Private Function ReadNumber(ByVal Data() As Byte, ByVal Start As Integer, ByVal Size As Integer, ByVal Intel As Boolean) As Long
			Dim i As Integer
			ReadNumber = 0
			If Data.Length < Start + Size Then Exit Function
			For i = 0 To Size - 1
				If Intel Then
					ReadNumber = ReadNumber Or (CLng(Data(Start + i)) << (8 * i))
				Else
					ReadNumber = (ReadNumber << 8) Or Data(Start + i)
				End If
			Next i
		End Function

		Private Function ReadBytes(ByVal Position As Long, ByVal Count As Integer) As Byte()
			Dim Data(Count - 1) As Byte
			Dim Got As Integer
			Using Stream As New System.IO.FileStream(FileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
				If Position < Stream.Length Then
					Stream.Position = Position
					Got = Stream.Read(Data, 0, Count)
				End If
			End Using
			ReDim Preserve Data(Got - 1)
			ReadBytes = Data
		End Function
	End Class

	Public Class cTiffFileClass
		Inherits cTiffFile
	End Class
End Namespace
