''' <summary>
''' Stand-in for the program's table of texts by number, which is missing: each text is its number.
''' Only where the program cannot run on a number does it give a working value of its own.
''' </summary>
Friend Module StringLookup

    Friend Function Lookup(ByVal id As Integer) As String
        Select Case id
            Case 698432877 ' The culture of dates and numbers: the invariant culture.
                Return String.Empty
            Case 698427149 ' ImageResources' base name: the name App.vbproj gives that resource.
                Return "ImageResources"
            Case 698449322 ' The settings folder under LocalApplicationData, and its file, which LoadSettings reads back.
                Return "\PhotoStamper"
            Case 698449606
                Return Lookup(698449322) & "\settings.xml"
            Case 698449013 ' The prefix of numbered XML element names: a valid XML name.
                Return "Item"
            Case 698442045 ' The property FindIndexInList reads of the thumbnails' items.
                Return "FileName"
            Case 698443589 ' The attributes of the update document, as stubs/UpdateServer serves it.
                Return "version"
            Case 698443595
                Return "source"
            Case 698443609
                Return "download"
            Case 698428862 ' The date and time formats, joined into one pattern: the invariant "d" and "t" spelled out.
                Return Globalization.CultureInfo.InvariantCulture.DateTimeFormat.ShortDatePattern
            Case 698428456
                Return Globalization.CultureInfo.InvariantCulture.DateTimeFormat.ShortTimePattern
            Case 698428543 ' The file-name format: digits only, a valid file name everywhere.
                Return "yyyyMMdd_HHmmss"
            Case 698422912 ' The download folder: the My Computer entry, which the download takes as the desktop.
                Return My.Resources.PhotoStamper_PathMyComputer
        End Select
        Return id.ToString()
    End Function

End Module
