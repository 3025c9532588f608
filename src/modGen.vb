Imports System.IO
Imports System.Xml
Module modGen
    ''' <summary>
    ''' GetColor assigns HeadingColor, PanelColor, FormColor and TextColor; Panals is not assigned
    ''' there.
    ''' </summary>
    Public HeadingColor As Color
    Public PanelColor As Color
    Public FormColor As Color
    Public TextColor As Color
    Public Panals As Color

    ''' <summary>
    ''' The grid is late-bound, so it must expose these members at run time; the block runs from row
    ''' 1, column 1 to MaxRows, MaxCols, and Ena sets BlockMode, Lock and Protect together.
    ''' </summary>
    Public Sub BlockGrid(ByVal GrdDetails As Object, ByVal Ena As Boolean)
        With GrdDetails
            .Row = 1
            .row2 = .MaxRows
            .col = 1
            .Col2 = .MaxCols
            .BlockMode = Ena
            .Lock = Ena
            .Protect = Ena
        End With
    End Sub

    ''' <summary>
    ''' Reads Color.xml from the startup folder; the table "Color" must have exactly three rows,
    ''' whose R, G, B columns give the heading, panel and form colours in row order. A missing file,
    ''' a missing table or any other row count gives the defaults: orange (255, 128, 0), Gainsboro,
    ''' LightSteelBlue. TextColor is Navy on every path. No value is returned.
    ''' </summary>
    Public Function GetColor()
        Try
            Dim DS As New DataSet
            Dim dr As DataRow
            If File.Exists(Application.StartupPath & "\Color.xml") = True Then
                DS.ReadXml(Application.StartupPath & "\Color.xml")
                If DS.Tables.Contains("Color") = True Then
                    If DS.Tables("Color").Rows.Count = 3 Then
                        dr = DS.Tables("Color").Rows(0)
                        HeadingColor = Color.FromArgb(dr("R"), dr("G"), dr("B"))
                        dr = Nothing

                        dr = DS.Tables("Color").Rows(1)
                        PanelColor = Color.FromArgb(dr("R"), dr("G"), dr("B"))
                        dr = Nothing

                        dr = DS.Tables("Color").Rows(2)
                        FormColor = Color.FromArgb(dr("R"), dr("G"), dr("B"))
                        dr = Nothing

                        TextColor = Color.Navy
                    Else
                        HeadingColor = Color.FromArgb(255, 128, 0)
                        PanelColor = Color.Gainsboro
                        FormColor = Color.LightSteelBlue
                        TextColor = Color.Navy
                    End If
                Else
                    HeadingColor = Color.FromArgb(255, 128, 0)
                    PanelColor = Color.Gainsboro
                    FormColor = Color.LightSteelBlue
                    TextColor = Color.Navy
                End If
            Else
                HeadingColor = Color.FromArgb(255, 128, 0)
                PanelColor = Color.Gainsboro
                FormColor = Color.LightSteelBlue
                TextColor = Color.Navy
            End If
        Catch ex As Exception
            HeadingColor = Color.FromArgb(255, 128, 0)
            PanelColor = Color.Gainsboro
            FormColor = Color.LightSteelBlue
            TextColor = Color.Navy
        End Try
    End Function

    Sub LoadColorstoControl(ByVal objCon As Control)
    End Sub

End Module
