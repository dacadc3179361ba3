' Reads a window database XML file into a WindowList. Each /window_database/window element becomes
' a Window filled from its attributes, with a resistance curve built from the points under its
' first child. CompileWindowTypes runs once every window has been added. Any failure shows the
' exception text in a message box and ends the load.
Imports System.IO
Imports System.Xml
Friend Module DatabaseFunctions
    Public Function LoadXML(ByVal XML_Path_Name As String) As WindowList

        Dim SessionReturnData As New WindowList
        Try
            'load document
            Dim mydoc As New XmlDocument()
            Dim myreader As New StreamReader(XML_Path_Name)
            Dim xml As String = myreader.ReadToEnd()
            myreader.Close()
            mydoc.LoadXml(xml)

            'Get the list of name nodes
            Dim xnodelist As XmlNodeList = mydoc.SelectNodes("/window_database/window")

            'goes through each windows and load data
            For Each xn As XmlNode In xnodelist

                'Creates a Window named "win"
                Dim win As New Window
                ' If an attribute is absent, GetNamedItem returns Nothing, so reading its Value
                ' throws and the catch ends the whole load.
                win.ID = xn.Attributes.GetNamedItem("ID").Value
                win.Type = xn.Attributes.GetNamedItem("type").Value
                win.Name = xn.Attributes.GetNamedItem("name").Value
                ' XmlConvert reads the file's numbers with a dot decimal, whatever the machine's
                ' locale.
                win.Height = XmlConvert.ToDouble(xn.Attributes.GetNamedItem("height").Value)
                win.Width = XmlConvert.ToDouble(xn.Attributes.GetNamedItem("width").Value)
                win.Description = xn.Attributes.GetNamedItem("desc").Value
                ' Edges is parsed with CInt, which follows the current culture, unlike the
                ' XmlConvert calls used for the other numbers.
                win.Edges = CInt(xn.Attributes.GetNamedItem("edges").Value)
                win.PaneThickness = XmlConvert.ToDouble(xn.Attributes.GetNamedItem("panethickness").Value)
                win.PreBreakMass = XmlConvert.ToDouble(xn.Attributes.GetNamedItem("premass").Value)
                win.PostBreakMass = XmlConvert.ToDouble(xn.Attributes.GetNamedItem("postmass").Value)
                win.Damping = XmlConvert.ToDouble(xn.Attributes.GetNamedItem("damping").Value)
                win.Stiffness = XmlConvert.ToDouble(xn.Attributes.GetNamedItem("stiffness").Value)
                win.Area = XmlConvert.ToDouble(xn.Attributes.GetNamedItem("area").Value)
                win.GlassBreak = XmlConvert.ToDouble(xn.Attributes.GetNamedItem("glassbreak").Value)

                Dim ResistanceTemp As New ResistanceFunction
                ' Only the first child's nodes are read as points, in file order. For example, a
                ' curve with points (d 0, r 5) then (d 2, r 9) is added in that order.
                For Each node As XmlNode In xn.ChildNodes.Item(0)

                    Dim RTemp As New ResistancePoint

                    RTemp.Displacement = XmlConvert.ToDouble(node.Attributes.GetNamedItem("d").Value.ToString)
                    RTemp.Resistance = XmlConvert.ToDouble(node.Attributes.GetNamedItem("r").Value.ToString)
                    ResistanceTemp.Add(RTemp)

                Next
                win.ResistanceCurve = ResistanceTemp

                'Adds win to the WindowList
                SessionReturnData.Add(win)
            Next
            ' This is reached only when every window loaded without error.
            SessionReturnData.CompileWindowTypes()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' After an error, the returned list holds just the windows added before the failure, and
        ' CompileWindowTypes has not run on it.
        Return SessionReturnData
    End Function
End Module
