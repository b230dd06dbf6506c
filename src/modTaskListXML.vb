Imports System
Imports System.IO
Imports System.Text
Imports System.Xml

Module modTaskListXML
  Public Sub TaskListToXML(ByVal Tasks As ArrayList, ByVal XMLFile As String)
    Dim xmlOut As XmlTextWriter = Nothing
    Try
      ' Only a non-empty file becomes the backup, so an empty one never replaces an earlier good
      ' backup.
      If System.IO.File.Exists(XMLFile) Then
        Dim fi As New System.IO.FileInfo(XMLFile)
        If fi.Length > 0 Then
          ' MoveTo fails when the target exists, so the old backup is removed first. Only one
          ' backup is kept.
          If System.IO.File.Exists(XMLFile & ".backup") Then System.IO.File.Delete(XMLFile & ".backup")
          fi.MoveTo(XMLFile & ".backup")
        End If
      End If

      xmlOut = New XmlTextWriter(XMLFile, Encoding.UTF8)
      With xmlOut
        .Formatting = Formatting.Indented
        .Indentation = 1
        .IndentChar = ControlChars.Tab
        .WriteStartDocument() ' first call 
        .WriteStartElement("tasklist")

        ' Every item must be a TaskListItem.
        For Each tli As TaskListItem In Tasks
          ' Root item
          .WriteStartElement("task")

          .WriteStartElement("id")
          .WriteString(tli.ID)
          .WriteEndElement()

          .WriteStartElement("category")
          .WriteString(tli.Category)
          .WriteEndElement()

          .WriteStartElement("title")
          .WriteString(tli.Title)
          .WriteEndElement()

          .WriteStartElement("description")
          .WriteString(tli.Description)
          .WriteEndElement()

          .WriteStartElement("notes")
          .WriteString(tli.Notes)
          .WriteEndElement()

          .WriteStartElement("created")
          .WriteString(tli.Created)
          .WriteEndElement()

          .WriteStartElement("started")
          .WriteString(tli.Started)
          .WriteEndElement()

          .WriteStartElement("due")
          .WriteString(tli.Due)
          .WriteEndElement()

          .WriteStartElement("completed")
          .WriteString(tli.Completed)
          .WriteEndElement()

          .WriteStartElement("reported")
          .WriteString(tli.Reported)
          .WriteEndElement()

          .WriteEndElement()
        Next

        .WriteEndElement()
        .WriteEndDocument() ' last call 

        .Flush()
        .Close()
      End With
    Catch ex As Exception
      ' A failed write is closed and emptied, so that the Finally below can put the backup back.
      If xmlOut IsNot Nothing Then xmlOut.Close() : System.IO.File.WriteAllText(XMLFile, String.Empty)
      MsgBox("XML Write Error occured: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Error")
    Finally
      ' This also runs after a failed write. A zero-length file means the write failed or nothing
      ' reached the disk, so it is dropped and the backup, where there is one, is moved back under the
      ' original name.
      If System.IO.File.Exists(XMLFile) Then 'If Exists Then
        Dim fi As New System.IO.FileInfo(XMLFile)
        If fi.Length = 0 Then
          'Delete, it's broke
          fi.Delete()

          If System.IO.File.Exists(XMLFile & ".backup") Then System.IO.File.Move(XMLFile & ".backup", XMLFile)
        End If
      End If
    End Try


  End Sub


  Public Function XMLToTaskList(ByVal XMLFile As String) As ArrayList
    Dim XMLIn As New XmlTextReader(XMLFile)
    XMLIn.DtdProcessing = DtdProcessing.Ignore
    While XMLIn.Read()
      If XMLIn.NodeType = XmlNodeType.Element Then
      End If
    End While
    XMLIn.Close()

    Return Nothing
  End Function


  ''' <summary>
  ''' Sorts the items from index min to max inclusive by the named property, ascending, comparing
  ''' values with late-bound &lt; and &gt;. Equal values never pass each other. Example for 3, 1, 2
  ''' with min 0 and max 2: the forward pass carries 3 to the end, giving 1, 2, 3, and the backward
  ''' pass then finds nothing to move.
  ''' </summary>
  Public Sub SortArrayList(ByRef List As ArrayList, ByVal min As Integer, ByVal max As Integer, ByVal propName As String)
    ' Sorts by property name, looping through List of arraylist
    ' with two indexs in a converage pattern 
    ' beggining at each end and working towards each other
    ' Sort is done "in place"

    ' Loop as long as The Minimum Value is less than the maximum
    While min < max
      Dim lo As Integer
      Dim hi As Integer

      ' Getting the low end of the array
      Dim left As Integer = min - 1

      ' Setting the high side sub set 
      lo = min + 1

      Dim compare As Object

      ' Loops while the low is less than or equal to
      ' the high value
      While lo <= max

        ' If List(lo-1) > List(lo) THen
        If CallByName(List(lo - 1), propName, CallType.Get) > CallByName(List(lo), propName, CallType.Get) Then

          ' Grab a copy of the low side item
          compare = List(lo - 1)

          ' Setting the high index value to the low
          hi = lo

          Do
            ' Setting List(High-1) = List(High)
            ' Progressing from the low towards the high
            List(hi - 1) = List(hi)
            hi = hi + 1

            ' Loop while the high is not past the maxium
            ' And List(high) is < the compared item
          Loop While hi <= max AndAlso CallByName(List(hi), propName, CallType.Get) < CallByName(compare, propName, CallType.Get)

          ' Set the high side item to the compared item
          List(hi - 1) = compare

          ' Readjusing the left side pointer to 1 less
          ' than the current high index
          left = hi - 1
          lo = hi + 1
        Else
          lo = lo + 1
        End If
      End While

      ' Setting the max to 1 less than the left side
      max = left - 1

      ' Setting the left side pointer to 1 more than the max index
      left = max + 1

      ' The backward pass mirrors the forward one and carries smaller items leftwards. It sets
      ' left to where the last carried item landed, and the next round starts just after it.
      lo = max - 1
      While lo >= min
        If CallByName(List(lo + 1), propName, CallType.Get) < CallByName(List(lo), propName, CallType.Get) Then
          compare = List(lo + 1)
          hi = lo
          Do
            List(hi + 1) = List(hi)
            hi = hi - 1
          Loop While hi >= min AndAlso CallByName(List(hi), propName, CallType.Get) > CallByName(compare, propName, CallType.Get)
          List(hi + 1) = compare
          left = hi + 1
          lo = hi - 1
        Else
          lo = lo - 1
        End If
      End While

      min = left + 1
    End While
  End Sub
End Module
