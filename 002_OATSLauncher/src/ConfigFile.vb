Option Strict On

Imports System.IO
Public Class ConfigFile
    'That class is used to extract the key value pair in a text file
    'and return the value of a key specified.  The format of the
    'file is like
    '#This is a comment
    '\'This is also a comment
    'INT_CODE=1234
    'IP_ADDRESS_FILE=AddressList.xml
    '               |
    '               |
    '#This blank line before the '=' sign is not allowed
    '=12345
    '
    'And to extract use syntax
    'Dim configuration As New ConfigFile("c:\config.txt")
    'configuration.loadFile()
    'configuration.getValue("IP_ADDRESS_FILE")
    '
    'Error thrown when no text file found

    Protected fileName As String
    Protected keyValuesPair As Hashtable

    Public Sub New()
        Me.New("config.txt")
    End Sub

    Public Sub New(ByVal fileName As String)
        Me.fileName = fileName
        keyValuesPair = New Hashtable(20)
    End Sub

    ''' <summary>
    ''' Throws if the file cannot be opened. Comment markers count only in the first column, so an
    ''' indented '#' line is parsed as a pair, while a line of only spaces is skipped.
    ''' </summary>
    Public Sub loadFile()
        Dim reader As New StreamReader(fileName)

        Dim line As String = reader.ReadLine
        Dim values() As String
        While Not IsNothing(line)

            'Skip comment line
            If line.StartsWith("#") Or line.StartsWith("\'") Or Trim(line).Length = 0 Then
                line = reader.ReadLine
                Continue While
            End If

            Try
                'Split key=value pair
                values = Split(Trim(line), "=")
                ' Splits on every '=', so "A=b=c" stores only "b". A line with no '=' or a
                ' repeated key throws here and is dropped, so the first value of a key wins.
                keyValuesPair.Add(Trim(values(0)), Trim(values(1)))
            Catch ex As Exception
                'Whatever error that occur...
                Debug.WriteLine("ConfigFile.loadFile()")
            End Try

            line = reader.ReadLine
        End While
        reader.Close()
        reader = Nothing
    End Sub

    ''' <summary>
    ''' An unknown key gives Nothing. Keys match case-sensitively, as stored after trimming.
    ''' </summary>
    Public Function getValue(ByRef key As String) As String
        Return CStr(keyValuesPair.Item(key))
    End Function

    Public Function keyCount() As Integer
        Return keyValuesPair.Count
    End Function
End Class
