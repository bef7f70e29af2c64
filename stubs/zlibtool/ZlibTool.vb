' Stand-in for the outside tool zlibtool.exe, which can't be had here, written from the two calls
' that DemoTeams makes in the Temp folder:
'   zlibtool.exe NAME -d   unpacks the zlib stream in NAME into NAME.unzlib
'   zlibtool.exe NAME      packs NAME as a zlib stream into NAME.zlib
' The compression itself is SharpZipLib's.
Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip.Compression.Streams

Module ZlibTool

    Sub Main(ByVal args As String())

        Dim name As String = args(0)

        If args.Length > 1 AndAlso args(1) = "-d" Then
            Using input As New InflaterInputStream(File.OpenRead(name)), output As FileStream = File.Create(name & ".unzlib")
                input.CopyTo(output)
            End Using
        Else
            Using input As FileStream = File.OpenRead(name), output As New DeflaterOutputStream(File.Create(name & ".zlib"))
                input.CopyTo(output)
            End Using
        End If

    End Sub

End Module
