' Builds parts-management XML and macro files for articles held in Table_Article of the in-memory
' DataSet, and fills that table from a semicolon-separated CSV. A ";"-separated list of article
' numbers becomes an OR filter for DataTable.Select. Each matching row yields one <part> element
' in the XML and, when requested, a macro file whose relative path is built from the row's
' TreeStructure and ProductCode. CreateMacro picks a string-resource template by pattern match,
' trims it with RemoveLine for PR01 codes without connectors, keeps only the sensor lines that
' apply with HandlePR02Sensors_MacroText for PR02 codes, and then fills in placeholders. The
' export and macro paths read the rows that the import handler puts into Table_Article, and all of
' them report progress through the shared ToolStrip progress bar and status label.
Imports System.IO
Imports System.IO.Compression

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the text splits on "/" into exactly two parts and there is a digit on
    ''' both sides of that slash. For example, "PR01-84x80/48x240" splits into "PR01-84x80" and
    ''' "48x240", ends in "0", starts with "4", and gives True. "PR01-84x80-C/48x240F" gives False
    ''' because "C" precedes the slash, and a code with two slashes also gives False.
    ''' </summary>
    Private Function checkForNonConnector(data As String) As Boolean
        checkForNonConnector = False
        If data.Contains("/") Then
            Dim Data_Splitted() As String
            Data_Splitted = data.Split("/")
            If Data_Splitted.Count = 2 Then
                If IsNumeric(Data_Splitted(0).Substring((Data_Splitted(0).Length() - 1), 1)) And IsNumeric(Data_Splitted(1).Substring(0, 1)) Then
                    checkForNonConnector = True
                End If
            End If
        End If
        Return checkForNonConnector
    End Function
    ''' <summary>
    ''' Reports whether a code field is anything other than exactly "0". For example, "0" gives
    ''' False, while "00", "1" or "T" give True. CreateMacro uses the result as the present/absent
    ''' flag for each PR02 sensor field.
    ''' </summary>
    Private Function CheckForCode0(Input As String) As Boolean
        CheckForCode0 = True
        If Input = "0" Then
            CheckForCode0 = False
        End If
    End Function

    ''' <summary>
    ''' Drops the zero-based lines LineStart through LineStop, both inclusive, after splitting on
    ''' CR. Every kept line is stripped of stray CR/LF and re-terminated with CRLF. For example,
    ''' "a\r\nb\r\nc\r\nd\r\ne" with 3 and 4 gives "a\r\nb\r\nc\r\n", so a trailing CRLF is added
    ''' even after the last kept line. Indices beyond the line count remove nothing.
    ''' </summary>
    Private Function RemoveLine(Content As String, LineStart As Integer, LineStop As Integer) As String
        Dim Lines() As String = Content.Split(vbCr)
        Dim temp As String = ""
        For i = 0 To Lines.Count - 1
            If i < LineStart Or i > LineStop Then
                ' After splitting on CR, each line after the first still starts with the LF of its
                ' CRLF pair; removing it here keeps the rebuilt line endings single CRLFs.
                Lines(i) = Lines(i).Replace(vbLf, "")
                Lines(i) = Lines(i).Replace(vbCr, "")
                temp = temp + Lines(i) + vbCrLf
            End If
        Next
        RemoveLine = temp
    End Function

    ''' <summary>
    ''' Articles is a ";"-separated list of article numbers. Setting all to True ignores that list
    ''' and exports every row, and setting BuildMacro to True also writes each exported article's
    ''' macro file through CreateMacro.
    ''' </summary>
    Private Sub CreateArticleDataXML(Articles As String, Optional all As Boolean = False, Optional BuildMacro As Boolean = False)
        ' Creates or overwrites Zenleto_Articles.xml in the folder shown in Label_PathArticles.
        ' The file is released only by File.Close at the end.
        Dim File As New System.IO.StreamWriter(Label_PathArticles.Text + "\" + "Zenleto_Articles.xml")
        ' These starting values are overwritten for each exported row before they are used. The
        ' part fields are read only inside the loop.
        Dim xml_partsmanagement_partnr As String = "ZenleTo.0150-1194"
        Dim xml_partsmanagement_erpnr As String = "0150-1194"
        Dim xml_partsmanagement_typenr As String = "PR01-84x80-C/48x240F-C-100"
        Dim xml_partsmanagement_last_change As String = ""
        Dim xml_partsmanagement_descr As String = "??_??@PR01-84x80-C/48x240F-C-100;"
        Dim xml_partsmanagement_external_document As String = "http: //shop.vendor.example/E/product/0150-1194&#10;??_??@Data Sheet &amp; Installation Guide;"
        Dim xml_partsmanagement_GroupSymbolMacro As String = "$(MD_MACROS)\ZenleTo\Stators\PR01.ema"
        ' This value is also used by the closing address element after the loop. When no row
        ' matches, that element gets the timestamp taken here.
        Dim xml_partsmanagement_PartsLastChange As String = "Master / " + DateTime.Now.ToString
        Dim xml_partsmanagement_notes As String = "??_??@Linear Rotary Motor, C-Plugs, IP54;"
        Dim xml_partsmanagement_PictureFile As String = "$(MD_IMG)\ZenleTo\PR01-84x80-C-48x360F-C-100-L_small.jpg"
        Dim xml_partsmanagement_mass As String = "8.85"
        Dim xml_partsmanagement_Voltage As String = "72V"
        Dim xml_partsmanagement_VoltageType As String = "DC"
        Dim xml_partsmanagement_wirecrosssection_unit As String = "0"
        Dim xml_partsmanagement_Current As String = "0"
        Dim xml_partsmanagement_UL_Filenumber As String = ""
        ' The Integer 0 is converted to the string "0" by implicit conversion.
        Dim xml_partsmanagement_PowerDissipation As String = 0
        Dim xml_partsmanagement_height As String = ""
        Dim xml_partsmanagement_depth As String = ""
        Dim xml_partsmanagement_width As String = ""
        Dim xml_partsmanagement_distance_left As String = ""
        Dim xml_partsmanagement_distance_right As String = ""
        Dim xml_partsmanagement_distance_top As String = ""
        Dim xml_partsmanagement_distance_bottom As String = ""
        Dim xml_partsmanagement_placement As String = ""
        Dim xml_partsmanagement_ARTICLE_CODELETTER As String = ""
        Dim xml_partsmanagement_cablelength As String = ""
        Dim Articles_Group() As String

        'Split articles
        Articles = Articles.Replace(vbCrLf, "")
        Articles_Group = Articles.Split(";")

        'Build the Query string: e.g. Multiple articles are selected --> "ArticleNumber = '0150-1241' or ArticleNumber = '0150-1194'"  
        Dim Query As String = ""
        For Each Article As String In Articles_Group
            ' A single quote in an article number is doubled, which is how a quote is written
            ' inside a DataColumn filter string literal.
            Query = Query + "ArticleNumber = '" + Article.Replace("'", "''") + "' or "
        Next
        ' Split always returns at least one element, so the query holds at least one clause ending
        ' in " or ", and cutting four characters is always possible.
        Query = Query.Substring(0, Query.Length - 4)  'Remove last 4 characters " or " 

        ' The wildcard filter replaces the list-based filter entirely, so the Articles argument
        ' has no effect when all is True.
        If all Then
            Query = "ArticleNumber Like '*'"
        End If

        'Query Database based on generated Query
        Dim Data() As DataRow = DataBase.Tables.Item("Table_Article").Select(Query)
        ' Count + 1 keeps every Value set in the loop (0 to Count - 1) within range, and it stays
        ' valid at 1 when nothing matched.
        ToolStripProgressBar1.Maximum = Data.Count + 1

        'Write XML Head and Metadata
        File.WriteLine("<?xml version=""1.0"" encoding=""utf-8"" ?>")
        ' The count attribute is the number of matched rows, which equals the number of <part>
        ' elements written below.
        File.WriteLine("<partsmanagement count = """ + Data.Count.ToString + """ length-unit=""mm"" type=""EPLAN.PartsManagement"" build=""123"" database=""C:\Users\Public\EPLAN\Data\Artikel\ZenleTo\ZenleTo.mdb"">")

        'If data is generated from Database (Matching result from query)
        If Data.Count >= 1 Then

            'for each article do
            For i = 0 To Data.Count - 1
                ToolStripProgressBar1.Value = i

                ' The macro path is TreeStructure + ProductCode + ".ema", with "-", "/" and spaces
                ' turned into "_". Backslashes are kept, so the folders in TreeStructure survive.
                ' For example, "A\B\" and "PR01-84x80-C/48x240F" give
                ' "A\B\PR01_84x80_C_48x240F.ema". Button_CreateMacro_Click builds the same path
                ' the same way, so both places write to one file per article.
                Dim TreeStructure As String = Data(i).Item("TreeStructure").ToString + Data(i).Item("ProductCode").ToString + ".ema"
                TreeStructure = TreeStructure.Replace("-", "_")
                TreeStructure = TreeStructure.Replace("/", "_")
                TreeStructure = TreeStructure.Replace(" ", "_")

                'Create Macro
                If BuildMacro = True Then
                    ' CreateMacro looks the article up again by its number and writes into the
                    ' macro folder plus the relative path built above.
                    CreateMacro(Data(i).Item("ArticleNumber").ToString, Label_PathMacro.Text + "\" + TreeStructure)
                End If

                'Construct Data from Database and parse to specified Strings to attatch to XML
                xml_partsmanagement_partnr = "ZenleTo." + Data(i).Item("ArticleNumber").ToString
                xml_partsmanagement_erpnr = Data(i).Item("ArticleNumber").ToString
                xml_partsmanagement_typenr = Data(i).Item("ProductCode").ToString
                ' The short date format follows the current culture of the running thread.
                xml_partsmanagement_last_change = DateTime.Now.ToShortDateString
                xml_partsmanagement_descr = "??_??@" + Data(i).Item("ProductCode").ToString + ";"
                ' "&#10;" and "&amp;" are already XML character references, so they go into the
                ' attribute as written.
                xml_partsmanagement_external_document = "http://shop.vendor.example/E/product/" + Data(i).Item("ArticleNumber").ToString + "&#10;??_??@Data Sheet &amp; Installation Guide;"
                ' GroupSymbolMacro points to the same relative path that the macro file is written
                ' to, prefixed with the $(MD_MACROS) variable.
                xml_partsmanagement_GroupSymbolMacro = "$(MD_MACROS)\" + TreeStructure
                xml_partsmanagement_PartsLastChange = "Master / " + DateTime.Now.ToString
                ' A bare "&" is not allowed inside an XML attribute value, so ampersands in the
                ' info texts become "+". The English text appears twice: once after the "??_??@"
                ' prefix and once after en_US@.
                xml_partsmanagement_notes = "??_??@" + Data(i).Item("Info_en_US").Replace("&", "+") + ";de_DE@" + Data(i).Item("Info_de_DE").Replace("&", "+") + ";en_US@" + Data(i).Item("Info_en_US").Replace("&", "+") + ";"
                xml_partsmanagement_PictureFile = Data(i).Item("PictureFileName").ToString
                ' Decimal commas are turned into dots so that numbers stored with a comma decimal
                ' separator are written with a dot in the XML.
                xml_partsmanagement_mass = Data(i).Item("Mass").ToString.Replace(",", ".")
                xml_partsmanagement_Voltage = Data(i).Item("Voltage").ToString
                xml_partsmanagement_VoltageType = Data(i).Item("VoltageType").ToString
                xml_partsmanagement_wirecrosssection_unit = Data(i).Item("WireCrossSection").ToString.Replace(",", ".")
                xml_partsmanagement_Current = Data(i).Item("MaxCurrent").ToString.Replace(",", ".")
                ' The cable-specific values below are declared per row and are used only in the
                ' "W" branch of the part template.
                Dim xml_partsmanagement_MINBENDINGRADIUS As String = Data(i).Item("MinBendingRadius").ToString.Replace(",", ".")
                Dim xml_partsmanagement_CABLETYPE As String = Data(i).Item("CableType").ToString.Replace(",", ".")
                Dim xml_partsmanagement_CABLEWEIGHT As String = Data(i).Item("CableWeightPerMeter").ToString.Replace(",", ".")
                Dim xml_partsmanagement_COPPERNUMBER As String = Data(i).Item("Copperfactor").ToString.Replace(",", ".")
                Dim xml_partsmanagement_OUTERDIAMETER As String = Data(i).Item("OuterDiameter").ToString.Replace(",", ".")
                Dim xml_partsmanagement_WIRECOUNT As String = Data(i).Item("WireCount").ToString.Replace(",", ".")
                Dim xml_partsmanagement_WIRECROSSSECTION As String = Data(i).Item("WireCrossSection").ToString.Replace(",", ".")
                xml_partsmanagement_UL_Filenumber = Data(i).Item("UL_Filenumber").ToString
                xml_partsmanagement_PowerDissipation = Data(i).Item("PowerDissipation").ToString
                xml_partsmanagement_height = Data(i).Item("Height").ToString
                xml_partsmanagement_depth = Data(i).Item("Depth").ToString
                xml_partsmanagement_width = Data(i).Item("Width").ToString
                xml_partsmanagement_distance_left = Data(i).Item("DistanceLeft").ToString
                xml_partsmanagement_distance_right = Data(i).Item("DistanceRight").ToString
                xml_partsmanagement_distance_top = Data(i).Item("DistanceTop").ToString
                xml_partsmanagement_distance_bottom = Data(i).Item("DistanceBottom").ToString
                xml_partsmanagement_placement = Data(i).Item("ExternalPlacement").ToString
                xml_partsmanagement_ARTICLE_CODELETTER = Data(i).Item("ARTICLE_CODELETTER").ToString
                xml_partsmanagement_cablelength = Data(i).Item("CableLength").ToString

                Dim xml_part As String = ""
                ' Defaults of 9/1/1 apply when the code letter matches none of the branches below.
                Dim partsmanagement_product_group As String = "9"
                Dim partsmanagement_product_subgroup As String = "1"
                Dim partsmanagement_product_top_subgroup As String = "1"

                'Checking for Connectors, Motors, Accesories
                If xml_partsmanagement_ARTICLE_CODELETTER.Contains("W") Then
                    partsmanagement_product_group = "29"
                    partsmanagement_product_subgroup = "184"
                    partsmanagement_product_top_subgroup = "1"
                ElseIf xml_partsmanagement_typenr.Contains("NF01") Then
                    partsmanagement_product_group = "24"
                    partsmanagement_product_subgroup = "1"
                    partsmanagement_product_top_subgroup = "1"
                ElseIf xml_partsmanagement_ARTICLE_CODELETTER.Contains("T") Then
                    partsmanagement_product_group = "20"
                    partsmanagement_product_subgroup = "210"
                    partsmanagement_product_top_subgroup = "1"
                ElseIf xml_partsmanagement_ARTICLE_CODELETTER.Contains("U") Then
                    partsmanagement_product_group = "22"
                    partsmanagement_product_subgroup = "1"
                    partsmanagement_product_top_subgroup = "1"
                ElseIf xml_partsmanagement_ARTICLE_CODELETTER.Contains("M") Then
                    partsmanagement_product_group = "9"
                    partsmanagement_product_subgroup = "1"
                    partsmanagement_product_top_subgroup = "1"
                ElseIf xml_partsmanagement_ARTICLE_CODELETTER.Contains("B") Then
                    partsmanagement_product_group = "12"
                    partsmanagement_product_subgroup = "203"
                    partsmanagement_product_top_subgroup = "1"
                ElseIf xml_partsmanagement_ARTICLE_CODELETTER.Contains("C") Then
                    partsmanagement_product_group = "18"
                    partsmanagement_product_subgroup = "1"
                    partsmanagement_product_top_subgroup = "1"
                ElseIf xml_partsmanagement_ARTICLE_CODELETTER.Contains("R") Then
                    partsmanagement_product_group = "11"
                    partsmanagement_product_subgroup = "1"
                    partsmanagement_product_top_subgroup = "1"
                ElseIf xml_partsmanagement_ARTICLE_CODELETTER.Contains("X") Then
                    partsmanagement_product_group = "4"
                    partsmanagement_product_subgroup = "1"
                    partsmanagement_product_top_subgroup = "1"
                ElseIf xml_partsmanagement_ARTICLE_CODELETTER.Contains("U") Then
                    partsmanagement_product_group = "22"
                    partsmanagement_product_subgroup = "1"
                    partsmanagement_product_top_subgroup = "1"
                ElseIf xml_partsmanagement_ARTICLE_CODELETTER.Contains("V") Then
                    partsmanagement_product_group = "17"
                    partsmanagement_product_subgroup = "1"
                    partsmanagement_product_top_subgroup = "1"
                ElseIf xml_partsmanagement_ARTICLE_CODELETTER.Contains("S") Then
                    partsmanagement_product_group = "26"
                    partsmanagement_product_subgroup = "1"
                    partsmanagement_product_top_subgroup = "1"
                End If

                'Inserting xml data to parts to write in generated XML
                If xml_partsmanagement_typenr.Contains("F1150") Then
                    Console.WriteLine(xml_partsmanagement_typenr)
                End If
                ' "W" rows get a variant with cable attributes (bending radius, cable type, cable
                ' weight, copper number, outer diameter, wire count and cross-section) and fixed
                ' symbol-file attributes. Other rows get voltage type, wire cross-section unit and
                ' current instead. Each template spans a multi-line string literal, so the line
                ' break and indentation before <variant and </part> become part of the written
                ' text.
                If xml_partsmanagement_ARTICLE_CODELETTER.Contains("W") Then
                    ' Values are concatenated directly into the attribute values, so their text is
                    ' written as it comes from the table.
                    xml_part = "<part P_ARTICLE_PARTTYPE=""1"" P_ARTICLE_PARTNR=""" + xml_partsmanagement_partnr + """" +
                               " P_ARTICLE_ERPNR=""" + xml_partsmanagement_erpnr + """ " +
                               "P_ARTICLE_CAN_BE_LINED_UP=""0"" P_ARTICLE_CERTIFICATE_CE=""1"" P_ARTICLE_CERTIFICATE_UL=""" + xml_partsmanagement_UL_Filenumber + """ " +
                               "P_ARTICLE_CODELETTER=""" + xml_partsmanagement_ARTICLE_CODELETTER + """ P_ARTICLE_CRAFT_COOLING=""0"" P_ARTICLE_CRAFT_ELECTRICAL=""1"" P_ARTICLE_CRAFT_FLUID=""0"" P_ARTICLE_CRAFT_HYDRAULICS=""0"" P_ARTICLE_CRAFT_LUBRICATION=""0"" P_ARTICLE_CRAFT_MECHANICS=""0"" P_ARTICLE_CRAFT_PNEUMATICS=""0"" P_ARTICLE_CRAFT_PROCESS=""0"" P_PART_CREATE=""" + xml_partsmanagement_last_change + """ " +
                               "P_ARTICLE_DEPTH=""" + xml_partsmanagement_depth + """ " +
                               "P_ARTICLE_SPACING_FRONT=""0"" P_ARTICLE_SPACING_REAR=""0"" P_ARTICLE_DESCR1=""" + xml_partsmanagement_descr + """ P_ARTICLE_DESCR2=""" + xml_partsmanagement_descr + """ P_ARTICLE_DESCR3=""" + xml_partsmanagement_descr + """ P_ARTICLE_DISCOUNT=""0"" P_ARTICLE_EXTERNAL_DOCUMENT_1=""" + xml_partsmanagement_external_document + """ P_ARTICLE_EXTERNAL_PLACEMENT=""" + xml_partsmanagement_placement + """ " +
                               "P_ARTICLE_GROUPSYMBOLMACRO=""" + xml_partsmanagement_GroupSymbolMacro + """ " +
                               "P_ARTICLE_HEIGHT=""" + xml_partsmanagement_height + """ " +
                               "P_ARTICLE_SPACING_ABOVE=""" + xml_partsmanagement_distance_top + """ P_ARTICLE_SPACING_BELOW=""" + xml_partsmanagement_distance_bottom + """ P_ARTICLE_IS_ACCESSORY=""0"" P_PART_LASTCHANGE=""" + xml_partsmanagement_PartsLastChange + """ P_ARTICLE_MANUFACTURER=""ZenleTo"" P_ARTICLE_MOUNTINGSITE=""0"" P_ARTICLE_MOUNTINGSPACE=""0"" " +
                               "P_ARTICLE_NOTE=""" + xml_partsmanagement_notes + """ P_ARTICLE_ORDERNR=""" + xml_partsmanagement_erpnr + """ P_ARTICLE_PACKAGINGPRICE_1=""0"" P_ARTICLE_PACKAGINGPRICE_2=""0"" P_ARTICLE_PACKAGINGQUANTITY=""1"" P_ARTICLE_PICTUREFILE=""" + xml_partsmanagement_PictureFile + """ P_ARTICLE_PRICEUNIT=""0"" " +
                               "P_ARTICLE_PRODUCTGROUP=""" + partsmanagement_product_group + """ " +
                               "P_ARTICLE_PRODUCTSUBGROUP=""" + partsmanagement_product_subgroup + """ " +
                               "P_ARTICLE_PRODUCTTOPGROUP=""" + partsmanagement_product_top_subgroup + """ " +
                               "P_ARTICLE_PURCHASEPRICE_1=""0"" P_ARTICLE_PURCHASEPRICE_2=""0"" " +
                               "P_ARTICLE_SALESPRICE_1=""0"" P_ARTICLE_SALESPRICE_2=""0"" P_ARTICLE_SNAPHEIGHT=""0"" P_ARTICLE_MIDDLEOFFSET=""0"" P_ARTICLE_SUPPLIER=""ZenleTo"" P_ARTICLE_TYPENR=""" + xml_partsmanagement_typenr + """ P_ARTICLE_WEIGHT=""" + xml_partsmanagement_mass + """ " +
                               "P_ARTICLE_WIDTH=""" + xml_partsmanagement_width + """ " +
                               "P_ARTICLE_SPACING_LEFT=""" + xml_partsmanagement_distance_left + """ P_ARTICLE_SPACING_RIGHT=""" + xml_partsmanagement_distance_right + """>
                               <variant P_ARTICLE_VARIANT=""1"" P_ARTICLE_ADJUSTRANGE=""0"" P_ARTICLE_ASSEMBLY_POS_PLACE_SPREADED=""0"" P_ARTICLE_BENDINGRADIUS=""" + xml_partsmanagement_MINBENDINGRADIUS + """ P_ARTICLE_CABLELENGTH=""" + xml_partsmanagement_cablelength + """ " +
                               "P_ARTICLE_CABLETYPE=""" + xml_partsmanagement_CABLETYPE + """ " +
                               "P_ARTICLE_CABLEWEIGHT=""" + xml_partsmanagement_CABLEWEIGHT + """ P_ARTICLE_COPPERNUMBER=""" + xml_partsmanagement_COPPERNUMBER + """ " +
                               "P_ARTICLE_DOORDEPTH=""0"" P_ARTICLE_DOORHEIGHT=""0"" P_ARTICLE_DOORMOUNTINGSPACE=""0"" P_ARTICLE_DOORWIDTH=""0"" P_ARTICLE_FLOW="""" P_ARTICLE_INTRINSICSAFETY=""0"" P_ARTICLE_OUTERDIAMETER=""" + xml_partsmanagement_OUTERDIAMETER + """ P_ARTICLE_PANELDEPTH=""0"" P_ARTICLE_PANELHEIGHT=""0"" P_ARTICLE_PANELMOUNTINGSPACE=""0"" " +
                               "P_ARTICLE_PANELWIDTH=""0"" P_ARTICLE_PLCISBUSCOUPLER=""0"" P_ARTICLE_PLCISBUSDISTRIBUTOR=""0"" P_ARTICLE_PLCISCPU=""0"" P_ARTICLE_PLCISPOWERSUPPLY=""0"" P_ARTICLE_PRESSURE=""0"" P_ARTICLE_SHORTCIRCUITRESISTANT=""0"" P_ARTICLE_SYMBOLFILE=""SPECIAL"" P_ARTICLE_SYMBOLNUMBER=""4"" " +
                               "P_ARTICLE_VOLTAGE=""" + xml_partsmanagement_Voltage + """ P_ARTICLE_CABLEWIRECOUNT=""" + xml_partsmanagement_WIRECOUNT + """ P_ARTICLE_CABLEWIRECROSSSECTION=""" + xml_partsmanagement_WIRECROSSSECTION + """ P_ARTICLE_WIRECROSSSECTION_UNIT=""0""/>
                           </part>"
                Else
                    'Others
                    xml_part = "<part P_ARTICLE_PARTTYPE=""1"" P_ARTICLE_PARTNR=""" + xml_partsmanagement_partnr + """" +
                               " P_ARTICLE_ERPNR=""" + xml_partsmanagement_erpnr + """ P_ARTICLE_CAN_BE_LINED_UP=""0"" P_ARTICLE_CERTIFICATE_CE=""1"" P_ARTICLE_CERTIFICATE_UL=""" + xml_partsmanagement_UL_Filenumber + """ " +
                               "P_ARTICLE_CODELETTER=""" + xml_partsmanagement_ARTICLE_CODELETTER + """ P_ARTICLE_CRAFT_COOLING=""0"" " +
                               "P_ARTICLE_CRAFT_ELECTRICAL=""1"" P_ARTICLE_CRAFT_FLUID=""0"" P_ARTICLE_CRAFT_HYDRAULICS=""0"" P_ARTICLE_CRAFT_LUBRICATION=""0"" P_ARTICLE_CRAFT_MECHANICS=""0"" P_ARTICLE_CRAFT_PNEUMATICS=""0"" P_ARTICLE_CRAFT_PROCESS=""0"" " +
                               "P_PART_CREATE=""" + xml_partsmanagement_last_change + """ P_ARTICLE_DEPTH=""" + xml_partsmanagement_depth + """ P_ARTICLE_SPACING_FRONT=""0"" P_ARTICLE_SPACING_REAR=""0"" P_ARTICLE_DESCR1=""" + xml_partsmanagement_descr + """ P_ARTICLE_DESCR2=""" + xml_partsmanagement_descr + """ P_ARTICLE_DESCR3=""" + xml_partsmanagement_descr + """ P_ARTICLE_DISCOUNT=""0"" " +
                               "P_ARTICLE_EXTERNAL_DOCUMENT_1=""" + xml_partsmanagement_external_document + """ P_ARTICLE_EXTERNAL_PLACEMENT=""" + xml_partsmanagement_placement + """ " +
                               "P_ARTICLE_GROUPSYMBOLMACRO=""" + xml_partsmanagement_GroupSymbolMacro + """ " +
                               "P_ARTICLE_HEIGHT=""" + xml_partsmanagement_height + """ " +
                               "P_ARTICLE_SPACING_ABOVE=""" + xml_partsmanagement_distance_top + """ " +
                               "P_ARTICLE_SPACING_BELOW=""" + xml_partsmanagement_distance_bottom + """ P_ARTICLE_IS_ACCESSORY=""0"" P_PART_LASTCHANGE=""" + xml_partsmanagement_PartsLastChange + """ P_ARTICLE_MANUFACTURER=""ZenleTo"" P_ARTICLE_MOUNTINGSITE=""0"" P_ARTICLE_MOUNTINGSPACE=""0"" " +
                               "P_ARTICLE_NOTE=""" + xml_partsmanagement_notes + """ P_ARTICLE_ORDERNR=""" + xml_partsmanagement_erpnr + """ P_ARTICLE_PACKAGINGPRICE_1=""0"" P_ARTICLE_PACKAGINGPRICE_2=""0"" P_ARTICLE_PACKAGINGQUANTITY=""1"" P_ARTICLE_PICTUREFILE=""" + xml_partsmanagement_PictureFile + """ P_ARTICLE_PRICEUNIT=""0"" " +
                               "P_ARTICLE_PRODUCTGROUP=""" + partsmanagement_product_group + """ " +
                               "P_ARTICLE_PRODUCTSUBGROUP=""" + partsmanagement_product_subgroup + """ " +
                               "P_ARTICLE_PRODUCTTOPGROUP=""" + partsmanagement_product_top_subgroup + """ " +
                                " P_ARTICLE_PURCHASEPRICE_1=""0"" P_ARTICLE_PURCHASEPRICE_2=""0"" " +
                                "P_ARTICLE_SALESPRICE_1=""0"" P_ARTICLE_SALESPRICE_2=""0"" P_ARTICLE_SNAPHEIGHT=""0"" P_ARTICLE_MIDDLEOFFSET=""0"" P_ARTICLE_SUPPLIER=""ZenleTo"" P_ARTICLE_TYPENR=""" + xml_partsmanagement_typenr + """ P_ARTICLE_WEIGHT=""" + xml_partsmanagement_mass + """ " +
                                "P_ARTICLE_WIDTH=""" + xml_partsmanagement_width + """ " +
                                "P_ARTICLE_SPACING_LEFT=""" + xml_partsmanagement_distance_left + """ P_ARTICLE_SPACING_RIGHT=""" + xml_partsmanagement_distance_right + """>
                                 <variant P_ARTICLE_VARIANT=""1"" P_ARTICLE_ADJUSTRANGE=""0"" P_ARTICLE_ASSEMBLY_POS_PLACE_SPREADED=""0"" P_ARTICLE_CABLELENGTH=""" + xml_partsmanagement_cablelength + """ " +
                                "P_ARTICLE_DOORDEPTH=""0"" P_ARTICLE_DOORHEIGHT=""0"" P_ARTICLE_DOORMOUNTINGSPACE=""0"" P_ARTICLE_DOORWIDTH=""0"" P_ARTICLE_FLOW=""0"" P_ARTICLE_INTRINSICSAFETY=""0"" " +
                                "P_ARTICLE_PANELDEPTH=""0"" P_ARTICLE_PANELHEIGHT=""0"" P_ARTICLE_PANELMOUNTINGSPACE=""0"" P_ARTICLE_PANELWIDTH=""0"" P_ARTICLE_PLCISBUSCOUPLER=""0"" P_ARTICLE_PLCISBUSDISTRIBUTOR=""0"" P_ARTICLE_PLCISCPU=""0"" P_ARTICLE_PLCISPOWERSUPPLY=""0"" P_ARTICLE_PRESSURE=""0"" P_ARTICLE_SHORTCIRCUITRESISTANT=""0"" P_ARTICLE_VOLTAGE=""" + xml_partsmanagement_Voltage + """ P_ARTICLE_VOLTAGETYPE=""" + xml_partsmanagement_VoltageType + """ P_ARTICLE_WIRECROSSSECTION_UNIT=""" + xml_partsmanagement_wirecrosssection_unit + """ P_ARTICLE_ELECTRICALCURRENT=""" + xml_partsmanagement_Current + """/>
                            </part>"
                End If

                'saving the xml part to the xml file
                File.WriteLine(xml_part)

            Next
        End If

        ' One address element follows all parts. Its LASTCHANGE takes the timestamp of the last
        ' exported row.
        File.WriteLine("<address class=""12"" P_PART_ADDRESS_SHORTNAME=""ZenleTo"" P_PART_ADDRESS_EMAIL=""office@vendor.example"" P_PART_ADDRESS_FAX=""+00 00 000 00 02"" P_PART_ADDRESS_LASTCHANGE=""" + xml_partsmanagement_PartsLastChange + """ P_PART_ADDRESS_LONGNAME=""Sample Drives Company"" P_PART_ADDRESS_PHONE=""+00 00 000 00 01"" P_PART_ADDRESS_STATE=""Switzerland"" P_PART_ADDRESS_STREET=""Sample Street 1"" P_PART_ADDRESS_TOWN=""Sampletown"" P_PART_ADDRESS_ZIPTOWN=""CH-0000""/>")
        ' The closing tag must come after the address element, which sits inside partsmanagement.
        File.WriteLine("</partsmanagement>")

        'Save file and exit
        File.Close()

    End Sub
    ''' <summary>
    ''' Keeps or drops template lines by marker. A line marked "#T#", "#F#", "#P#" or "#E#" is kept,
    ''' with that marker removed, only when its flag is True, and unmarked lines are always kept. A
    ''' line with several markers is tested in T, F, P, E order, and the first marker whose flag is
    ''' on is removed. If none of its flags are on, the line is dropped.
    ''' </summary>
    Private Function HandlePR02Sensors_MacroText(MacroContent As String, Torque As Boolean, Force As Boolean, Pusher As Boolean, Encoder As Boolean) As String
        'Manipulating the Macro for each different part in PR02 Series

        'Read Macro
        Dim MacroContent_Lines As String() = MacroContent.Split(vbCr)
        ' Splitting on CR leaves the LF at the start of each following piece, and the pieces are
        ' joined with no separator. For example, "A\r\n#T#B\r\nC" with Torque off gives "A\nC", so
        ' line ends become LF alone.
        MacroContent = ""

        For Each Line As String In MacroContent_Lines
            If Line.Contains("#T#") And Torque Then
                MacroContent = MacroContent + Line.Replace("#T#", "")
            ElseIf Line.Contains("#F#") And Force Then
                MacroContent = MacroContent + Line.Replace("#F#", "")
            ElseIf Line.Contains("#P#") And Pusher Then
                MacroContent = MacroContent + Line.Replace("#P#", "")
            ElseIf Line.Contains("#E#") And Encoder Then
                MacroContent = MacroContent + Line.Replace("#E#", "")
            ElseIf Not (Line.Contains("#T#") Or Line.Contains("#F#") Or Line.Contains("#P#") Or Line.Contains("#E#")) Then
                MacroContent = MacroContent + Line
            End If
        Next

        'Return manipulated content
        Return MacroContent


    End Function

    ''' <summary>
    ''' Opens the help file named by HelpProvider1.HelpNamespace, with this form as parent.
    ''' </summary>
    Private Sub HelpToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem1.Click
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic)
    End Sub

    ''' <summary>
    ''' Closing the main form ends the application's message loop when this is the startup form.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub


#Region "Create Macro"
    ''' <summary>
    ''' Builds macros for the article numbers in TextBox_ArticleNumber without writing any XML.
    ''' Nothing is generated unless the folder shown in Label_PathMacro exists.
    ''' </summary>
    Private Sub Button_CreateMacro_Click(sender As Object, e As EventArgs) Handles Button_CreateMacro.Click
        If My.Computer.FileSystem.DirectoryExists(Label_PathMacro.Text) Then
#Region "Create Macro/s"
            ToolStripStatusLabel1.Text = LocRM.getstring("StatusStrip_CreateMacro")    'Status Tool Info
            ToolStripStatusLabel1.Visible = True

            'Split articles
            Dim Articles As String = TextBox_ArticleNumber.Text.Replace(vbCrLf, "")
            Dim Articles_Group() As String
            Articles_Group = Articles.Split(";")


            'Build the Query string: e.g. Multiple articles are selected --> "ArticleNumber = '0150-1241' or ArticleNumber = '0150-1194'"  
            Dim Query As String = ""
            For Each Article As String In Articles_Group
                Query = Query + "ArticleNumber = '" + Article.Replace("'", "''") + "' or "
            Next
            Query = Query.Substring(0, Query.Length - 4)  'Remove last 4 characters " or " 

            'Query Database based on generated Query
            Dim Data() As DataRow = DataBase.Tables.Item("Table_Article").Select(Query)

            'Set Progressbar for the data recording
            ToolStripProgressBar1.Maximum = Data.Count + 1

            ' When no article matches, the loop is skipped, but the completion message below is
            ' still shown.
            If Data.Count >= 1 Then
                For i = 0 To Data.Count - 1
                    'Set progressbar 
                    ToolStripProgressBar1.Value = i

                    'Reading Data (Tree Structure) to generate Path
                    Dim TreeStructure As String = Data(i).Item("TreeStructure").ToString + Data(i).Item("ProductCode").ToString + ".ema"
                    ' These replacements must match the ones in CreateArticleDataXML so the file
                    ' path equals the GroupSymbolMacro path written to the XML.
                    TreeStructure = TreeStructure.Replace("-", "_")
                    TreeStructure = TreeStructure.Replace("/", "_")
                    TreeStructure = TreeStructure.Replace(" ", "_")

                    CreateMacro(Data(i).Item("ArticleNumber").ToString, Label_PathMacro.Text + "\" + TreeStructure)
                Next
            End If
            'Close the Status Tool label
            ToolStripStatusLabel1.Visible = False
            ' The message texts come from the LocRM resource lookup, keyed by name.
            MsgBox(LocRM.getstring("MsgBox_Text_CreationDone"), MsgBoxStyle.Information, LocRM.getstring("MsgBox_Title_CreationDone"))
#End Region
        Else
            ' Without an existing target folder, only the error message is shown and no file is
            ' written.
            MsgBox(LocRM.getstring("MsgBox_Error_Text_MissingPath"), MsgBoxStyle.Exclamation, LocRM.getstring("MsgBox_Error_Title"))
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Writes the macro of one article into MacroFile, from the template of its product family:
    ''' the longest string resource whose name, with "X" or "x" for any one character, fits the
    ''' start of the product code written with "_" for "-", "/" and spaces. An article whose
    ''' product code no template fits gets no file.
    ''' </summary>
    Private Sub CreateMacro(ArticleNumber As String, MacroFile As String)
        ' Only the article number is passed in, so the row is fetched again. A single quote is
        ' doubled for the filter literal.
        Dim Data() As DataRow = DataBase.Tables.Item("Table_Article").Select("ArticleNumber = '" + ArticleNumber.Replace("'", "''") + "'")
        ' An unknown article number writes nothing.
        If Data.Count < 1 Then Exit Sub
        Dim ProductCode As String = Data(0).Item("ProductCode").ToString
        ' This underscore form is used only for matching template names, while ProductCode keeps
        ' its original form for the checks and placeholders below.
        Dim Code As String = ProductCode.Replace("-", "_").Replace("/", "_").Replace(" ", "_")

        'Find the template of the product family
        Dim TemplateName As String = ""
        Dim MacroContent As String = Nothing
        ' All entries of the invariant resource set are read, loading it if needed and falling
        ' back to parent cultures. Only String values count as templates.
        For Each Template As DictionaryEntry In My.Resources.ResourceManager.GetResourceSet(Globalization.CultureInfo.InvariantCulture, True, True)
            Dim Name As String = Template.Key.ToString
            ' A name is considered only when it is strictly longer than the current best, so the
            ' longest matching name wins. Among equal-length matches, the first one enumerated is
            ' kept.
            If TypeOf Template.Value Is String And Name.Length > TemplateName.Length Then
                ' Each "X" or "x" in a name becomes the Like wildcard "?", and the trailing "*"
                ' makes it a prefix match. For example, "PR02_XXX" becomes "PR02_???*", which
                ' matches "PR02_120_1_0_0_1". Like compares case-sensitively under the default
                ' Option Compare Binary.
                If Code Like Name.Replace("X", "?").Replace("x", "?") + "*" Then
                    TemplateName = Name
                    MacroContent = Template.Value
                End If
            End If
        Next
        ' When no template name fits the code, no macro file is created.
        If MacroContent Is Nothing Then Exit Sub

        'PR01 without connectors: drop the connector lines of the template
        If ProductCode.StartsWith("PR01") And checkForNonConnector(ProductCode) Then
            MacroContent = RemoveLine(MacroContent, 3, 4)
        End If

        'PR02: the last four fields tell which sensors are fitted (torque, force, pusher, encoder)
        If ProductCode.StartsWith("PR02") Then
            ' Splits on "-" and takes the last four fields as the torque, force, pusher and
            ' encoder flags. For example, a code ending in "-1-0-0-1" keeps the #T# and #E# lines
            ' and drops the #F# and #P# lines. The code needs at least four "-"-separated fields,
            ' or the index becomes negative.
            Dim Fields() As String = ProductCode.Split("-")
            Dim n As Integer = Fields.Count
            MacroContent = HandlePR02Sensors_MacroText(MacroContent, CheckForCode0(Fields(n - 4)), CheckForCode0(Fields(n - 3)), CheckForCode0(Fields(n - 2)), CheckForCode0(Fields(n - 1)))
        End If

        ' Placeholders are filled after the line filtering, so they are replaced only in lines
        ' that were kept.
        MacroContent = MacroContent.Replace("#ARTICLENUMBER#", ArticleNumber).Replace("#PRODUCTCODE#", ProductCode)

        ' Creates the whole folder chain from TreeStructure; this does nothing if it already
        ' exists.
        My.Computer.FileSystem.CreateDirectory(Path.GetDirectoryName(MacroFile))
        ' The False argument overwrites any existing macro file instead of appending to it.
        My.Computer.FileSystem.WriteAllText(MacroFile, MacroContent, False, System.Text.Encoding.UTF8)
    End Sub
#End Region

#Region "Import"
    ''' <summary>
    ''' Reads the CSV from the user's Documents, then clears Table_Article before its rows are
    ''' added, so afterwards the table holds only the new CSV contents. The compressed file is then
    ''' rewritten from it, on the user's Desktop.
    ''' </summary>
    Private Sub ImportDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportDataToolStripMenuItem.Click
        ' The source path is fixed under the user's Documents folder, and the whole file is read
        ' into memory at once.
        Dim RAW As String = My.Computer.FileSystem.ReadAllText(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Visual Studio 2022\EPLAN_DATAImport\EPLAN_DATAImport\Source_Macros\Data.csv")
        ' Because the table is cleared before parsing, an exception on a malformed line leaves it
        ' holding only the rows added up to that point.
        DataBase.Tables.Item("Table_Article").Clear()
        ' Splitting on LF leaves a CR at the end of each CRLF-terminated line, which is cut off
        ' further below.
        Dim RAW_Lines() As String = RAW.Split(vbLf)

        ToolStripStatusLabel1.Text = "Converting RAW to Database"
        ToolStripStatusLabel1.Visible = True
        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Maximum = RAW_Lines.Count

        ' The first line of the file is treated as a header and is never parsed.
        Dim SkipLine As Boolean = True

        For Each Line As String In RAW_Lines

            If Not SkipLine Then
                'Correct each line
                If Line IsNot Nothing And Line <> "" Then
                    If Line.Contains(vbCr) Then
                        ' Remove cuts from the first CR to the end of the line, so any text after
                        ' a CR in the same line is lost.
                        Line = Line.Remove(Line.IndexOf(vbCr))
                    End If
                End If

                'Insert into Database
                If Not (Line = vbCrLf Or Line = vbCr Or Line = vbLf Or Line = "" Or Line = "Artikelnummer;Bezeichnung") Then
                    Dim row As DataRow = DataBase.Tables.Item("Table_Article").NewRow
                    'Spliting the line in a .CSV style
                    Dim Line_Splitted() As String = Line.Split(";")

                    'Write values into table
                    row(1) = Line_Splitted(0) 'ArticleNumber
                    row(4) = Line_Splitted(1) 'PictureFileName
                    row(5) = Line_Splitted(2) 'ProductCode
                    row(6) = Line_Splitted(3) 'Voltage
                    row(7) = Line_Splitted(4)  'Voltage Type
                    row(8) = Line_Splitted(5)  'Current
                    row(9) = Line_Splitted(6) 'Mass
                    row(2) = Line_Splitted(7) 'WIRECROSSSECTION_UNIT
                    row(3) = Line_Splitted(8) 'WIRECROSSSECTION
                    row(10) = Line_Splitted(9) 'Info_de_DE
                    row(11) = Line_Splitted(10) 'Info_en_US
                    row(12) = Line_Splitted(11) 'TreeStructur
                    row(13) = Line_Splitted(12) 'CableLength
                    row(14) = Line_Splitted(13) 'WireCount
                    row(15) = Line_Splitted(14) 'PowerDissipation
                    row(16) = Line_Splitted(15) 'UL_Filenumber
                    row(17) = Line_Splitted(16)  'Height
                    row(18) = Line_Splitted(17) 'Depth
                    row(19) = Line_Splitted(18) 'Width
                    row(20) = Line_Splitted(19) 'DistanceLeft
                    row(21) = Line_Splitted(20)  'DistanceRight
                    row(22) = Line_Splitted(21)  'DistanceTop
                    row(23) = Line_Splitted(22)  'DistanceBottom
                    row(24) = Line_Splitted(23)  'ExternalPlacement
                    row(25) = Line_Splitted(24) 'ARTICLE_CODELETTER
                    row(26) = Line_Splitted(25) 'CableType
                    row(27) = Line_Splitted(26) 'OuterDiameter
                    row(28) = Line_Splitted(27) 'MinBendingRadius
                    row(29) = Line_Splitted(28) 'Copperfactor
                    row(30) = Line_Splitted(29) 'CableWeightPerMeter
                    row(31) = Line_Splitted(30) 'ProductGroupe
                    DataBase.Tables.Item("Table_Article").Rows.Add(row)
                End If
            End If

            ' The flag is cleared after the line has been checked, so only the first line is
            ' skipped.
            If SkipLine Then
                SkipLine = False
            End If

            'Increment progressbar
            ToolStripProgressBar1.Value += 1
        Next

        ' FileMode.Create replaces any existing MacroData.md on the Desktop.
        Dim stream As New FileStream(My.Computer.FileSystem.SpecialDirectories.Desktop & "\MacroData.md", FileMode.Create, FileAccess.Write)
        ' Passing leaveOpen False makes closing zipStream also close the underlying FileStream.
        Dim zipStream As New DeflateStream(stream, CompressionMode.Compress, False)

        ' Writes the whole DataSet, not just Table_Article, as raw Deflate data with no GZip
        ' header, so a reader has to open it with DeflateStream.
        DataBase.WriteXml(zipStream)
        ' Closing the compressor flushes its final block, so it must happen before the file stream
        ' is closed.
        zipStream.Close()
        stream.Close()

        ' The status label is cleared and hidden once the export file is written.
        ToolStripStatusLabel1.Text = ""
        ToolStripStatusLabel1.Visible = False

    End Sub
#End Region


End Class
