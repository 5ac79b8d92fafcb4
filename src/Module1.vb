' Shared state for the application and helper routines that read and edit an in-memory MSXML
' document of vehicle events live together here. Each XML routine selects nodes from xmldoc with
' an XPath expression, walks them with nextNode, matches an EVENTID attribute and then scans that
' event's child elements. Progress is kept in module-level variables such as found_sw, foundn_sw,
' result, i, ii and the node variables, so xmldoc must be loaded before any call and these globals
' change on every call. Event_Translate converts event-type literals between the Danish screen
' form and the stored English form, and handl_reg_key works out a demo age from registry values.
Imports MSXML2
Imports System.Environment
Imports System
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System.DirectoryServices
Imports System.data

Module Module1

    ''' <summary>
    ''' English literals are the stored form: Event_Translate turns them into the Danish set below
    ''' for display and back, comparing by exact string equality, so changing one changes which
    ''' stored values are recognised.
    ''' </summary>
    Public log_lit_en As String = "LOG"
    Public rep_lit_en As String = "REPAIR"
    Public season_start_lit_en As String = "SEASON_BEGIN"
    Public season_slut_lit_en As String = "SEASON_END"
    Public mangler_lit_en As String = "MISSING_TO_DO"
    Public tankning_lit_en As String = "FUELLING"
    Public arrangement_lit_en As String = "ARRANGEMENT"
    Public kontakt_lit_en As String = "CONTACT_INFO"
    Public syn_lit_en As String = "MOT"
    Public hist_lit_en As String = "HISTORY"
    Public log_lit_dk As String = "LOG"
    Public rep_lit_dk As String = "REP/SERVICE"
    Public season_start_lit_dk As String = "SÆSON-START"
    Public season_slut_lit_dk As String = "SÆSON-SLUT"
    Public mangler_lit_dk As String = "MANGLER"
    Public tankning_lit_dk As String = "TANKNING"
    Public arrangement_lit_dk As String = "ARRANGEMENT"
    Public kontakt_lit_dk As String = "KONTAKTER"
    Public syn_lit_dk As String = "SYN"
    Public hist_lit_dk As String = "HISTORIE"

    'XML-editor global variable

    Public char_pos As Integer
    'Paint-and-input global variable's
    'Kilde1 = Form1
    Public event_panel_control As String
    Public main_panel_control As String = "0"
    Public MY_licensename As String
    Public MY_licenseKey As String
    Public my_event_key As String
    Public MY_Choice As String
    Public MY_ChoiceX As String
    Public MY_Event_KeyX As String
    Public MY_homepage As String = "www.bravivo.com/classicvehiclelog"
    Public MY_email As String = "classiclog@bravivo.com"
    Public MY_folder As String
    Public my_folder_ind As String
    Public MY_setuppict As String
    Public MY_antalevents As Double
    Public MY_gemkm As String
    Public MY_gemdate As String
    Public SubTot As Double
    Public Skal_Med As String
    'Kilde2 = Newevent
    Public free_val As Integer
    Public detail_text As String
    Public MyFile As String
    'Kilde3 = muli_browser
    Public MY_Language As String
    ''' <summary>
    ''' VB array bounds are upper indices, so this holds 10000 rows (0 to 9999) of three columns (0
    ''' to 2).
    ''' </summary>
    Public url2_tab(9999, 2) As String
    'Kilde4 = Multi_Vehicle
    Public VehichleName As String
    Public VehichleNameX As String
    'Kilde5 = newrecord
    Public wcnt As Integer
    Public resultx As String
    'Kilde6 = XML_Edit
    Public workerx As String
    Public event_id As String
    Public worker As String
    Public kmseason As Double
    Public km_or_miles As String
    ''' <summary>
    ''' Loop counters shared by every XML routine in this module; the routines are not reentrant
    ''' with one another because each overwrites them.
    ''' </summary>
    Public i As Integer 'Global
    Public ii As Integer 'Global
    ''' <summary>
    ''' Holds a small state code ("N", "Y", "M" or "X") whose meaning depends on the routine that
    ''' sets it.
    ''' </summary>
    Public found_sw As String       'Global
    Public foundn_sw As String       'Global
    Public wsum As String
    Public wmax As String
    Public mytext As String
    Public wtext As String
    Public from_date As String
    Public pos As Integer
    Public myevent As String
    Public padded_key As String
    Public point_sw As String
    Public err1 As Integer
    Public readsw As String
    Public skip_flag As String
    Public find_cnt1 As Integer
    Public find_cnt As Integer
    Public find_eventx As String
    Public find_attribx As String
    Public cnt_nodes As Double
    Public gcnt_nodeskm As Double
    Public gcnt_nodesdate As String
    Public mkey_inkm As String
    Public mkey_indate As String
    Public mkey_xmldate As String
    Public mkey_xmlkm As String
    Public gcnt_nodes As Double
    Public n_url As Double

    Public XMLOUTPATH As String
    Public xmldoc As DOMDocument
    ''' <summary>
    ''' Shared result buffer; FindDetail and searchnodes return it and leave it set afterwards,
    ''' while search_all uses a local of the same name instead.
    ''' </summary>
    Public result As String ' for XML.EDIT.vb  current node text-value
    Public event_node As IXMLDOMNode
    Public before_node As IXMLDOMNode
    Public delnode As IXMLDOMNode
    Public xnode As MSXML2.IXMLDOMElement
    Public xynode As MSXML2.IXMLDOMNode
    Public cnode As MSXML2.IXMLDOMElement
    Public fnode As MSXML2.IXMLDOMElement
    Public root As MSXML2.IXMLDOMElement
    'FOR FIND AND UPDATE OF ATTRIBUTES
    Public Attribvalue As MSXML2.IXMLDOMAttribute
    Public NewAttrib As MSXML2.IXMLDOMAttribute
    Public xxnode As MSXML2.IXMLDOMElement
    Public objxmldomnode As MSXML2.IXMLDOMElement
    Public nodelist As MSXML2.IXMLDOMNodeList
    Public nodelistx As MSXML2.IXMLDOMNodeList
    Public objnodelist As MSXML2.IXMLDOMNodeList
    Public odoc As MSXML2.DOMDocument
    Public find_attrib As String
    Public find_event As String
    Public save_key As String
    Public max_urls As Integer
    Public n As Integer
    'Kilde7 = properties
    Public licens_limit_1 As Integer = 10
    Public licens_limit_2 As Integer = 30
    Public licens_limit_3 As Integer = 60
    'Kilde8 = searchboxx
    Public search_Text As String
    ''' <summary>
    ''' Set by handl_reg_key: 0 for a non-demo key, on first run or when no days have passed, -1
    ''' when the stored registry values fail the consistency checks, otherwise the approximate
    ''' number of days since first run.
    ''' </summary>
    Public demo_age_system As Integer

    ''' <summary>
    ''' Returns 0 at once unless MY_licenseKey equals DEMO ignoring case. Otherwise it turns today
    ''' into an approximate day number (years*365 + months*30 + days) and subtracts the same figure
    ''' rebuilt from the registry; for example stored parts giving 100 and today giving 130 return
    ''' 30. With no key present it creates one, stores today's values and returns 0. No return type
    ''' is declared, so the result is an Object.
    ''' </summary>
    Public Function handl_reg_key()   'returns integer for demoperiod after prgstart
        Dim install_id1a As Double
        Dim install_id1 As Double
        Dim curdate As Date
        Dim thisyear As Integer
        Dim thismonth As Integer
        Dim thisdate As Integer
        Dim varHit As Integer
        Dim find_string As String
        Dim thiskey As Microsoft.Win32.RegistryKey
        Dim oldinstalldate As Date
        If UCase(MY_licenseKey) <> "DEMO" Then demo_age_system = 0 : Return demo_age_system
        install_id1 = 0
        install_id1a = 0
        ' Formatting to MM-dd-yyyy and parsing with en-US drops the time part and makes the parse
        ' independent of the current culture.
        curdate = Date.Parse(Format(Now(), "MM-dd-yyyy"), System.Globalization.CultureInfo.CreateSpecificCulture("en-US"))
        ' Format returns a string, which is implicitly converted for the multiplication; the
        ' scaled parts are what get stored, and they are divided back by 5768 before use.
        thisyear = Format(Now(), "yyyy") * 5768
        thismonth = Format(Now(), "MM") * 5768
        thisdate = Format(Now(), "dd") * 5768
        oldinstalldate = curdate
        ' The day number is approximate: each month counts as 30 days, so moving from day 31 of
        ' one month to day 1 of the next adds 30 and removes 30, a difference of 0.
        install_id1 = (Val(thisyear) / 5768) * 365
        install_id1 = install_id1 + (Val(thismonth) / 5768) * 30
        install_id1 = install_id1 + (Val(thisdate) / 5768)
        ' Opening with write access is needed because the same key is written on first run;
        ' without sufficient rights the open can throw.
        thiskey = Registry.LocalMachine.OpenSubKey("SOFTWARE\\bravivo\\ClassicVehicleLog", True)
        If Not thiskey Is Nothing Then
            find_string = thiskey.GetValue("install_id1").ToString
            ' The stored strings are divided back by 5768 and assigned to Integer, so the quotient
            ' is rounded.
            thisyear = thiskey.GetValue("install_id2").ToString / 5768
            thismonth = thiskey.GetValue("install_id3").ToString / 5768
            thisdate = thiskey.GetValue("install_id4").ToString / 5768
            install_id1a = (Val(thisyear) * 365)
            install_id1a = install_id1a + (Val(thismonth) * 30)
            install_id1a = install_id1a + (Val(thisdate))
            thiskey.Close()
            Try
                ' Converting the Double difference to Integer can overflow, which is mapped to -1;
                ' a zero or negative age becomes 0.
                demo_age_system = (install_id1 - install_id1a)
                If demo_age_system < 1 Then demo_age_system = 0
            Catch ex As Exception
                demo_age_system = -1
            End Try
            '---check if thisyear is in findstring
            varHit = InStr(find_string, CStr(thisyear), CompareMethod.Binary)
            If varHit = 0 Then demo_age_system = -1
            varHit = InStr(find_string, CStr(thismonth), CompareMethod.Binary)
            If varHit = 0 Then demo_age_system = -1
            varHit = InStr(find_string, CStr(thisdate), CompareMethod.Binary)
            If varHit = 0 Then demo_age_system = -1
            Return demo_age_system
        Else
            ' First-run path: the Date value is written in its string form under install_id1, and
            ' the three scaled parts beside it.
            Registry.LocalMachine.CreateSubKey("SOFTWARE\\bravivo\\ClassicVehicleLog")
            thiskey = Registry.LocalMachine.OpenSubKey("SOFTWARE\\bravivo\\ClassicVehicleLog", True)
            thiskey.SetValue("install_id1", curdate)
            thiskey.SetValue("install_id2", thisyear)
            thiskey.SetValue("install_id3", thismonth)
            thiskey.SetValue("install_id4", thisdate)
            Return 0 'only when install
        End If
    End Function

    ''' <summary>
    ''' Sets the global myevent to Eventid when any node selected by Node_level carries that
    ''' EVENTID; myevent is left unchanged when none does.
    ''' </summary>
    Public Function Fillentries(ByVal Node_level As String, ByVal Eventid As String)
        objnodelist = xmldoc.selectNodes(Node_level)
        objxmldomnode = objnodelist.nextNode()
        While (Not objxmldomnode Is Nothing)
            If (objxmldomnode.getAttribute("EVENTID") = Eventid) Then
                myevent = objxmldomnode.getAttribute("EVENTID")
            End If
            objxmldomnode = objnodelist.nextNode()
        End While
    End Function

    ''' <summary>
    ''' Finds the event with this EVENTID, then its EVENTTYPE whose STAMP equals NewAttrib, and
    ''' examines the children of the DETAIL_LINES elements after it. Only child names with at least
    ''' two underscores count, the text after the second one being the suffix. Mode F returns the
    ''' first suffix, N the first suffix greater than mytext, S the text of the child named mytext,
    ''' U sets that child's text and D removes it, returning "DELETET".
    ''' </summary>
    Public Function FindDetail(ByVal Node_level As String, ByVal Eventid As String, ByVal Newnode As String, ByVal NewAttrib As String, ByVal New_value As String, ByVal mytext As String, ByVal opret_ret_dis As String) As String
        found_sw = "N"
        foundn_sw = "N"
        objnodelist = xmldoc.selectNodes(Node_level)
        objxmldomnode = objnodelist.nextNode()
        While Not objxmldomnode Is Nothing

            If objxmldomnode.getAttribute("EVENTID") = Eventid Then
                event_node = objxmldomnode
                If objxmldomnode.hasChildNodes() = True Then
                    nodelist = objxmldomnode.childNodes()
                    ' Unlike the other routines, this loop takes children from the list iterator,
                    ' not by index.
                    For i = 0 To nodelist.length - 1
                        xnode = nodelist.nextNode()
                        ' Once found_sw is "Y" it stays so for the following siblings, so
                        ' DETAIL_LINES elements after the matching EVENTTYPE are processed until
                        ' the event's children end.
                        If xnode.nodeName = "EVENTTYPE" Or found_sw = "Y" Then
                            If found_sw = "N" Then
                                If xnode.nodeName = "EVENTTYPE" And xnode.getAttribute("STAMP") = NewAttrib Then
                                    found_sw = "Y"
                                End If
                            End If
                            If found_sw = "Y" And xnode.nodeName = "DETAIL_LINES" Then
                                event_node = objxmldomnode ' Format for AppendChild
                                nodelistx = xnode.childNodes
                                For ii = 0 To nodelistx.length - 1
                                    xynode = xnode.childNodes.item(ii)
                                    ' The second InStr starts one past the first underscore; for a
                                    ' name like L_01_0005 the suffix is 0005.
                                    pos = InStr(xynode.nodeName, "_", CompareMethod.Binary)
                                    If pos > 0 Then
                                        pos = InStr(pos + 1, xynode.nodeName, "_", CompareMethod.Binary)
                                        If pos > 0 Then
                                            If opret_ret_dis = "F" Or opret_ret_dis = "N" Then
                                                result = Mid(xynode.nodeName, pos + 1)
                                                If opret_ret_dis = "F" Then
                                                    foundn_sw = "Y"
                                                    ' The jump leaves both loops and also skips the "?"
                                                    ' fallback below.
                                                    GoTo Jump_to_End
                                                End If
                                                If opret_ret_dis = "N" Then
                                                    ' This is a string comparison, so with mytext "9" a
                                                    ' suffix "10" does not count as greater.
                                                    If mytext < result Then
                                                        foundn_sw = "Y"
                                                        GoTo Jump_to_End
                                                    End If
                                                End If
                                            End If
                                            If opret_ret_dis = "S" Or opret_ret_dis = "U" Or opret_ret_dis = "D" Then
                                                If mytext = xynode.nodeName Then
                                                    If opret_ret_dis = "S" Then
                                                        result = xynode.text
                                                        foundn_sw = "Y"
                                                        GoTo Jump_to_End
                                                    End If
                                                    If opret_ret_dis = "U" Then   'update
                                                        xynode.text = New_value
                                                        event_node.replaceChild(xnode, xnode)
                                                    End If
                                                    If opret_ret_dis = "D" Then   'delete
                                                        'Remove element from XML.
                                                        root = xmldoc.documentElement
                                                        ' Removes the detail element from its DETAIL_LINES
                                                        ' parent; the root assignment only refreshes the
                                                        ' global.
                                                        xnode.removeChild(xynode)
                                                        result = "DELETET"
                                                        GoTo Jump_to_End
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                Next
                            End If
                        End If
                    Next
                    ' Setting "X" after the first matching event stops any later event with the
                    ' same id from matching, because the inner test only accepts "N".
                    If found_sw = "Y" Then
                        found_sw = "X"
                    End If
                End If
            End If
            objxmldomnode = objnodelist.nextNode()
        End While
        ' In U mode foundn_sw is never set, so the call returns "?" even after the text has been
        ' written.
        If found_sw = "N" Or foundn_sw = "N" Then
            result = "?"
        Else
        End If
Jump_to_End:
        Return result
    End Function

    ''' <summary>
    ''' Scans the events with this EVENTID, or all of them when Eventid starts with "?", and handles
    ''' each child named nodenavn according to styre_flag. With no flag it returns the last value
    ''' seen, SUM adds the values, NYESTE keeps the largest positive value and MAX returns the text
    ''' with the highest value. A flag FROM followed by a dd-mm-yyyy date adds only the values of
    ''' events dated on or after that date.
    ''' </summary>
    Public Function FindNodeText(ByVal Node_level As String, ByVal Eventid As String, ByVal nodenavn As String, ByVal styre_flag As String) As String
        result = ""
        wsum = 0
        wmax = 0
        wtext = ""
        objnodelist = xmldoc.selectNodes(Node_level)
        objxmldomnode = objnodelist.nextNode()
        SubTot = 0 ' For partial log and to use for SUM in one field (f.ex. LOG-end - LOG-start)
        While Not objxmldomnode Is Nothing
            If objxmldomnode.getAttribute("EVENTID") = Eventid Or Mid(Eventid, 1, 1) = "?" Then
                If objxmldomnode.hasChildNodes() = True Then
                    nodelist = objxmldomnode.childNodes()
                    For i = 0 To nodelist.length - 1
                        xnode = objxmldomnode.childNodes.item(i)
                        ' Skal_Med is set only when a DATE child is met, so DATE must come before
                        ' nodenavn inside an event; otherwise the previous event's decision is
                        ' applied.
                        If xnode.nodeName = "DATE" And Mid(styre_flag, 1, 4) = "FROM" Then
                            ' Characters 7-10, 4-5 and 1-2 rearrange a dd-mm-yyyy text into
                            ' yyyymmdd, so comparing with Val orders dates chronologically; the
                            ' FROM date sits at positions 5-14 of styre_flag.
                            wtext = Mid(xnode.text, 7, 4) & Mid(xnode.text, 4, 2) & Mid(xnode.text, 1, 2)
                            from_date = Mid(styre_flag, 11, 4) & Mid(styre_flag, 8, 2) & Mid(styre_flag, 5, 2)
                            If Val(from_date) > Val(wtext) Then
                                Skal_Med = "N" 'Eventdatoen er ikke kommet endnu
                            Else
                                Skal_Med = "Y" ' Eventdato er ok
                            End If
                        End If
                        If xnode.nodeName = nodenavn Then
                            mytext = xnode.text
                            If Not styre_flag = "NYESTE" And Not styre_flag = "MAX" Then result = mytext
                            If styre_flag = "SUM" Then wsum = wsum + Val(mytext)
                            If Mid(styre_flag, 1, 4) = "FROM" Then
                                If Skal_Med = "Y" Then
                                    SubTot = SubTot + Val(mytext) 'For Partial Log
                                End If
                            End If
                            If styre_flag = "NYESTE" Then
                                ' "?" and values that are not positive are skipped; comparing a
                                ' Double with the string converts the string, so the largest
                                ' number wins.
                                If Not mytext = "?" And Val(mytext) > 0 Then
                                    If Val(result) < (mytext) Then
                                        result = mytext
                                    End If
                                End If
                            End If
                            If styre_flag = "MAX" Then
                                If nodenavn = "DATE" Then
                                    wtext = Mid(mytext, 7, 4) & Mid(mytext, 4, 2) & Mid(mytext, 1, 2)
                                Else
                                    ' A "?" value leaves wtext at its previous content; wmax
                                    ' starts at 0, so only positive values are taken and on a tie
                                    ' the first one is kept.
                                    If Not mytext = "?" Then wtext = mytext ' Almindelige felter (Eks. KM)
                                    If mytext = "?" Then
                                    End If
                                End If
                                If Val(wtext) > Val(wmax) Then
                                    If styre_flag = "MAX" And Eventid = "?" Then
                                    End If
                                    wmax = wtext
                                    result = mytext
                                    If styre_flag = "MAX" And Eventid = "?" Then
                                    End If
                                End If
                            End If
                        End If
                    Next
                End If
            End If
            objxmldomnode = objnodelist.nextNode()
        End While
        ' SUM and FROM replace the last-seen text with the numeric total, which is returned
        ' converted to a string.
        If styre_flag = "SUM" Then result = wsum
        If Mid(styre_flag, 1, 4) = "FROM" Then result = SubTot
        If styre_flag = "MAX" And Eventid = "?" Then
        End If
        Return result
    End Function

    ''' <summary>
    ''' Only odoc is released; xmldoc and the node globals stay as they are.
    ''' </summary>
    Public Sub ReleaseObjects()
        'About to trigger document clean
        'function
        'we don't need these
        'objects any more
        odoc = Nothing
    End Sub

    ''' <summary>
    ''' Appends to the end of the root an element named Node_level whose Attribname attribute is
    ''' Text, holding a child Elemname whose attribname1 attribute is Attribvalue (this parameter
    ''' hides the module field of the same name).
    ''' </summary>
    Public Sub insertnewnode(ByVal Node_level As String, ByVal Elemname As String, ByVal Attribname As String, ByVal Attribvalue As String, ByVal attribname1 As String, ByVal Text As String)
        root = xmldoc.documentElement
        Dim new_event As Object
        new_event = xmldoc.createElement(Node_level)
        new_event.setAttribute(Attribname, Text)
        fnode = xmldoc.createElement(Elemname)
        fnode.setAttribute(attribname1, Attribvalue)
        new_event.appendChild(fnode)
        root.appendChild(new_event)
        new_event = Nothing
    End Sub

    ''' <summary>
    ''' Sets the text of every direct child named Newnode in each event with this EVENTID. If the
    ''' last matching event has no such child, one is created, with NewAttrib set only when it is
    ''' not empty, and appended to that event. found_sw stays "X" when no event matches, so nothing
    ''' is created.
    ''' </summary>
    Public Sub InsertNewSub(ByVal Node_level As String, ByVal Eventid As String, ByVal Newnode As String, ByVal NewAttrib As String, ByVal Attrib_value As String, ByVal mytext As String)
        found_sw = "X"
        objnodelist = xmldoc.selectNodes(Node_level)
        objxmldomnode = objnodelist.nextNode()

        While Not objxmldomnode Is Nothing
            If objxmldomnode.getAttribute("EVENTID") = Eventid Then
                event_node = objxmldomnode
                found_sw = "N"
                If objxmldomnode.hasChildNodes() = True Then
                    nodelist = objxmldomnode.childNodes()
                    For i = 0 To nodelist.length - 1
                        xnode = objxmldomnode.childNodes.item(i)
                        If xnode.nodeName = Newnode Then
                            xxnode = xnode
                            found_sw = "Y"
                            xxnode.text = mytext
                            event_node.replaceChild(xnode, xnode)
                        End If
                    Next
                End If
            End If
            objxmldomnode = objnodelist.nextNode()
        End While
        If found_sw = "N" Then
            cnode = xmldoc.createElement(Newnode)
            If Not NewAttrib = "" Then cnode.setAttribute(NewAttrib, Attrib_value)
            cnode.text = mytext
            event_node.appendChild(cnode)
        End If
    End Sub

    ''' <summary>
    ''' Within matching events, an EVENTTYPE whose STAMP equals NewAttrib sets state "M" and any
    ''' other EVENTTYPE sets "N"; each DETAIL_LINES met while in state "M" is remembered. The new
    ''' Newnode element goes under the last one remembered and "APPEND" is returned; otherwise
    ''' nothing is added and no return value is set.
    ''' </summary>
    Public Function InsertNewSubx(ByVal Node_level As String, ByVal Eventid As String, ByVal Newnode As String, ByVal NewAttrib As String, ByVal Attrib_value As String, ByVal mytext As String) As String
        found_sw = "X"
        point_sw = "N"
        objnodelist = xmldoc.selectNodes(Node_level)
        objxmldomnode = objnodelist.nextNode()

        While Not objxmldomnode Is Nothing

            If objxmldomnode.getAttribute("EVENTID") = Eventid Then
                event_node = objxmldomnode
                found_sw = "N"

                If objxmldomnode.hasChildNodes() = True Then
                    nodelist = objxmldomnode.childNodes()
                    For i = 0 To nodelist.length - 1
                        xnode = objxmldomnode.childNodes.item(i)
                        If xnode.nodeName = "DETAIL_LINES" Then
                            If found_sw = "M" Then
                                xxnode = objxmldomnode.childNodes.item(i)
                                point_sw = "Y"
                            End If
                        End If
                        ' As strings "M" and "N" both sort below "X", so once inside a matching
                        ' event every EVENTTYPE is re-tested.
                        If found_sw < "X" Then
                            If xnode.nodeName = "EVENTTYPE" Then
                                If xnode.getAttribute("STAMP") = NewAttrib Then found_sw = "M"
                                If xnode.getAttribute("STAMP") <> NewAttrib Then found_sw = "N"
                            End If
                        End If
                    Next
                End If
            End If
            objxmldomnode = objnodelist.nextNode()
        End While

        If point_sw = "Y" Then
            cnode = xmldoc.createElement(Newnode)
            cnode.text = mytext
            xxnode.appendChild(cnode)
            Return ("APPEND")
        Else
        End If
    End Function

    ''' <summary>
    ''' Returns the suffix after the second underscore of the last qualifying grandchild, looking
    ''' under the EVENTTYPE whose STAMP equals NewAttrib and under the siblings after it; for
    ''' grandchildren L_01_0003 then L_01_0007 it returns 0007. It returns "APPEND" when no matching
    ''' EVENTTYPE exists in any event with this EVENTID.
    ''' </summary>
    Public Function FindFreeDetail(ByVal Node_level As String, ByVal Eventid As String, ByVal Newnode As String, ByVal NewAttrib As String, ByVal Attrib_value As String, ByVal mytext As String) As String
        found_sw = "N"
        objnodelist = xmldoc.selectNodes(Node_level)
        objxmldomnode = objnodelist.nextNode()

        While Not objxmldomnode Is Nothing

            If objxmldomnode.getAttribute("EVENTID") = Eventid Then
                event_node = objxmldomnode
                If objxmldomnode.hasChildNodes() = True Then
                    nodelist = objxmldomnode.childNodes()
                    For i = 0 To nodelist.length - 1
                        xnode = objxmldomnode.childNodes.item(i)
                        If found_sw = "Y" Then
                            nodelistx = xnode.childNodes
                            For ii = 0 To nodelistx.length - 1
                                xynode = xnode.childNodes.item(ii)
                                pos = InStr(xynode.nodeName, "_", CompareMethod.Binary)
                                If pos > 0 Then
                                    pos = InStr(pos + 1, xynode.nodeName, "_", CompareMethod.Binary)
                                    If pos > 0 Then
                                        result = Mid(xynode.nodeName, pos + 1)
                                    End If
                                End If
                            Next
                        End If
                        If xnode.nodeName = "EVENTTYPE" Then
                            If xnode.getAttribute("STAMP") = NewAttrib Then
                                found_sw = "Y"
                                nodelistx = xnode.childNodes
                                For ii = 0 To nodelistx.length - 1
                                    xynode = xnode.childNodes.item(ii)
                                    pos = InStr(xynode.nodeName, "_", CompareMethod.Binary)
                                    If pos > 0 Then
                                        pos = InStr(pos + 1, xynode.nodeName, "_", CompareMethod.Binary)
                                        If pos > 0 Then
                                            result = Mid(xynode.nodeName, pos + 1)
                                        End If
                                    End If
                                Next
                            End If
                        End If
                    Next
                    If found_sw = "Y" Then
                        found_sw = "X"
                    End If
                End If
            End If
            objxmldomnode = objnodelist.nextNode()
        End While
        If found_sw = "N" Then
            Return ("APPEND")
        Else
            Return result
        End If
    End Function

    ''' <summary>
    ''' FRAFORM turns a Danish screen literal into the stored English one and FRAXML does the
    ''' reverse, but only when MY_Language starts with "Da" (case-sensitive); any other language
    ''' passes the input through. An unknown literal or param leaves the return value unset.
    ''' </summary>
    Public Function Event_Translate(ByVal inp_val As String, ByVal param As String) As String
        If param = "FRAFORM" Then
            If Mid(MY_Language, 1, 2) = "Da" Then
                If inp_val = log_lit_dk Then Event_Translate = log_lit_en
                If inp_val = rep_lit_dk Then Event_Translate = rep_lit_en
                If inp_val = season_start_lit_dk Then Event_Translate = season_start_lit_en
                If inp_val = season_slut_lit_dk Then Event_Translate = season_slut_lit_en
                If inp_val = mangler_lit_dk Then Event_Translate = mangler_lit_en
                If inp_val = tankning_lit_dk Then Event_Translate = tankning_lit_en
                If inp_val = arrangement_lit_dk Then Event_Translate = arrangement_lit_en
                If inp_val = kontakt_lit_dk Then Event_Translate = kontakt_lit_en
                If inp_val = syn_lit_dk Then Event_Translate = syn_lit_en
                If inp_val = hist_lit_dk Then Event_Translate = hist_lit_en
            Else
                Event_Translate = inp_val
            End If
        End If

        If param = "FRAXML" Then
            If Mid(MY_Language, 1, 2) = "Da" Then
                If inp_val = log_lit_en Then Event_Translate = log_lit_dk
                If inp_val = rep_lit_en Then Event_Translate = rep_lit_dk
                If inp_val = season_start_lit_en Then Event_Translate = season_start_lit_dk
                If inp_val = season_slut_lit_en Then Event_Translate = season_slut_lit_dk
                If inp_val = mangler_lit_en Then Event_Translate = mangler_lit_dk
                If inp_val = tankning_lit_en Then Event_Translate = tankning_lit_dk
                If inp_val = arrangement_lit_en Then Event_Translate = arrangement_lit_dk
                If inp_val = kontakt_lit_en Then Event_Translate = kontakt_lit_dk
                If inp_val = syn_lit_en Then Event_Translate = syn_lit_dk
                If inp_val = hist_lit_en Then Event_Translate = hist_lit_dk
            Else
                Event_Translate = inp_val
            End If
        End If
    End Function

    ''' <summary>
    ''' Incremental text search: every child of every selected node is numbered in find_cnt1, and
    ''' the first child past the global find_cnt whose text contains search_Text, ignoring case, is
    ''' returned. Its event id, STAMP and position are saved in find_event, find_attrib and
    ''' find_cnt, so the next call continues after it; setting find_cnt to 0 starts over. "?" means
    ''' no further hit.
    ''' </summary>
    Public Function search_all(ByVal searchtree As String, ByVal search_Text As String) As String
        'QueryString by VehicleType Id
        objnodelist = xmldoc.selectNodes(searchtree)
        objxmldomnode = objnodelist.nextNode()
        find_cnt1 = 0
        Dim result As String = "?"
        While Not objxmldomnode Is Nothing
            ' find_eventx changes only on EVENT nodes, so other selected nodes report the last
            ' event id seen.
            If objxmldomnode.nodeName = "EVENT" Then find_eventx = objxmldomnode.getAttribute("EVENTID")
            event_node = objxmldomnode
            If objxmldomnode.hasChildNodes() = True Then
                nodelist = objxmldomnode.childNodes()
                ' Children are skipped until the current STAMP is not STAM; after that, skip_flag
                ' stays "N" for the rest of this node. find_attribx carries over from the previous
                ' node until an EVENTTYPE is met.
                skip_flag = "Y"
                For i = 0 To nodelist.length - 1
                    xnode = objxmldomnode.childNodes.item(i)
                    find_cnt1 = find_cnt1 + 1
                    If xnode.nodeName = "EVENTTYPE" Then find_attribx = xnode.getAttribute("STAMP")
                    If find_attribx <> "STAM" Then skip_flag = "N"
                    If find_cnt1 > find_cnt And result = "?" And skip_flag = "N" Then
                        If InStr(UCase(xnode.text), UCase(search_Text)) > 0 Then
                            result = xnode.text
                            find_event = find_eventx
                            find_attrib = find_attribx
                            find_cnt = find_cnt1
                        End If
                    End If
                Next
            End If
            objxmldomnode = objnodelist.nextNode()
        End While
        Return (result)
    End Function

    Public Function searchnodes(ByVal searchtree As String, ByVal Node_level As String, ByVal Elemname As String, ByVal Attribname As String, ByVal Attribvalue As String, ByVal attribname1 As String, ByVal Text As String, _
            ByVal subnode As String, ByVal opret_ret_dis As String, ByVal NewText As String, ByVal newattr As String) As String
        '
        ' Search in XML-file using set (usually =CLV- and VW-vehicletype (variable: xtype)
        'QueryString by VehicleType Id
        If NewText = "??" Then
            If Mid(MY_Language, 1, 2) = "Da" Then
                MsgBox("illegal værdi (??)")
            Else
                MsgBox("illegal value (??)")
            End If
            Return ("ERROR")
        End If
        cnt_nodes = 0
        gcnt_nodeskm = 0
        gcnt_nodesdate = 0
        mkey_inkm = ""
        ' The km part is everything from the first space, leading space included, which Val
        ' ignores; with no space it is empty, so Val gives 0 and any positive stored km counts as
        ' larger.
        If InStr(Attribvalue, " ", CompareMethod.Binary) > 0 Then
            mkey_inkm = Mid(Attribvalue, InStr(Attribvalue, " ", CompareMethod.Binary))
        End If
        ' Takes the 10 characters after the first hyphen (from the start when there is none) and
        ' reorders them to yyyymmdd for numeric comparison.
        mkey_indate = Mid(Attribvalue, InStr(Attribvalue, "-", CompareMethod.Binary) + 1, 10)
        mkey_indate = Mid(mkey_indate, 7, 4) & Mid(mkey_indate, 4, 2) & Mid(mkey_indate, 1, 2)
        If opret_ret_dis <> "F" Or opret_ret_dis = "Z" Then
        End If
        objnodelist = xmldoc.selectNodes(searchtree)
        objxmldomnode = objnodelist.nextNode()
        found_sw = "N"

        ' The loop ends after the node holding the match, because found_sw is reset to "N" for
        ' each new node and only a match sets "Y".
        While Not (objxmldomnode Is Nothing Or found_sw = "Y")
            cnt_nodes = cnt_nodes + 1
            event_node = objxmldomnode ' Format for AppendChild
            found_sw = "N"
            If objxmldomnode.hasChildNodes() = True Then
                nodelist = objxmldomnode.childNodes()
                For i = 0 To nodelist.length - 1
                    xnode = objxmldomnode.childNodes.item(i)
                    If xnode.nodeName = Elemname Then
                        ' Appending " - " guarantees that InStr finds a space and a hyphen;
                        ' padding adds only a suffix, so positions taken from padded_key apply to
                        ' the raw key, and a missing separator gives a position past its end,
                        ' where Mid returns "".
                        padded_key = xnode.getAttribute(attribname1) & " - "

                        mkey_xmlkm = Mid(xnode.getAttribute(attribname1), InStr(padded_key, " ", CompareMethod.Binary)) ' find km after date
                        mkey_xmldate = Mid(xnode.getAttribute(attribname1), InStr(padded_key, "-", CompareMethod.Binary) + 1, 10)
                        mkey_xmldate = Mid(mkey_xmldate, 7, 4) & Mid(mkey_xmldate, 4, 2) & Mid(mkey_xmldate, 1, 2)
                        ' Only the first node with a larger km and the first with a later date are
                        ' recorded; these positions decide where an I-mode insert goes.
                        If Val(mkey_xmlkm) > Val(mkey_inkm) And opret_ret_dis = "I" Then
                            If gcnt_nodeskm = 0 Then gcnt_nodeskm = cnt_nodes
                        End If
                        If Val(mkey_xmldate) > Val(mkey_indate) And opret_ret_dis = "I" Then
                            If gcnt_nodesdate = 0 Then gcnt_nodesdate = cnt_nodes
                        End If
                        If xnode.getAttribute(attribname1) = Attribvalue Then ' Found matching datekey 
                            found_sw = "Y" 'Find datenode whith igen until datetext finds match
                            result = "??"
                            If opret_ret_dis = "D" Then
                                gcnt_nodes = cnt_nodes
                                ' The whole event node, not just the key child, is marked for
                                ' deletion.
                                delnode = event_node
                            ElseIf subnode = "" And opret_ret_dis = "Z" Then
                                xnode.setAttribute(attribname1, newattr)
                            End If
                            ' Only siblings after the key element are searched; when several carry
                            ' the subnode name, all are updated and result ends with the last one.
                            For ii = i + 1 To nodelist.length - 1
                                xxnode = objxmldomnode.childNodes.item(ii)
                                If xxnode.nodeName = subnode Then
                                    result = xxnode.text
                                    If opret_ret_dis = "U" Then
                                        xxnode.text = NewText
                                        event_node.replaceChild(xnode, xnode)
                                        result = NewText
                                    End If
                                End If
                            Next
                            ' U mode with no existing subnode appends a new one to the matched
                            ' node.
                            If result = "??" And opret_ret_dis = "U" Then
                                cnode = xmldoc.createElement(subnode)
                                cnode.text = NewText
                                event_node.appendChild(cnode)
                                result = NewText
                            End If
                            Exit For
                        End If
                    End If
                Next
            End If
            objxmldomnode = objnodelist.nextNode()
        End While
        ' Removal is done on the document element, so the matched node must be a direct child of
        ' the root.
        If found_sw = "Y" And opret_ret_dis = "D" Then
            root = xmldoc.documentElement
            xmldoc.documentElement.removeChild(delnode)
            result = "DELETED"
        End If
        If found_sw = "N" And opret_ret_dis = "I" Then ' Not Found in xml-file. but opret_ret_dis: = "I"
            ' When the km and date positions agree, that position is used; otherwise the date
            ' position wins. For example km 5 and date 3 insert before node 3, km 4 and date 0
            ' append at the end, and 0 and 0 append too.
            If gcnt_nodeskm = gcnt_nodesdate Then 'Either km or dato (Text=get sum of event-km or just event-date)
                gcnt_nodes = gcnt_nodeskm
            Else
                gcnt_nodes = gcnt_nodesdate
            End If
            If gcnt_nodes = 0 Then
                cnode = xmldoc.createElement(Node_level) 'sparede
                root = xmldoc.documentElement
                cnode.setAttribute(Attribname, Text)
                fnode = xmldoc.createElement(Elemname)
                fnode.setAttribute(attribname1, Attribvalue)
                cnode.appendChild(fnode)
                root.appendChild(cnode)
                result = "ADDERET"
            Else
                ' Second pass: walks again to the gcnt_nodes-th selected node and keeps it as the
                ' insertion point; found_sw is "N" here, so only the count stops the walk.
                cnt_nodes = 0
                objnodelist = xmldoc.selectNodes(searchtree)
                objxmldomnode = objnodelist.nextNode()
                While Not (objxmldomnode Is Nothing Or found_sw = "Y")
                    cnt_nodes = cnt_nodes + 1
                    before_node = objxmldomnode
                    If cnt_nodes >= gcnt_nodes Then Exit While
                    objxmldomnode = objnodelist.nextNode()
                End While
                cnode = xmldoc.createElement(Node_level)
                cnode.setAttribute(Attribname, Text)
                fnode = xmldoc.createElement(Elemname)
                fnode.setAttribute(attribname1, Attribvalue)
                cnode.appendChild(fnode)
                root = xmldoc.documentElement
                ' insertBefore on the root requires before_node to be a direct child of the root.
                root.insertBefore(cnode, before_node) ' a new node (ex a new inserted U/L) The newnode is inserted (before) before_node= the oldnode 
                result = "ADDERET"
            End If
        End If
        If found_sw = "N" And opret_ret_dis = "D" Then
            result = "?"
        End If
        ' With an empty subnode these codes override earlier results; for example an I-mode call
        ' with no match inserts a node yet returns NOTFOUND.
        If found_sw = "Y" And subnode = "" Then
            result = "FOUND"
        End If
        If found_sw = "N" And subnode = "" Then
            result = "NOTFOUND"
        End If
        Return (result)
    End Function

End Module
