' Writes XBRL context elements into an instance document through an XmlTextWriter, one for each
' distinct combination of period and dimensional members. The routine first builds an id suffix
' from the axis members, schedule name, row number and summation member, and hands it back to the
' caller through a ByRef argument. Unless told not to, it then emits the context for the requested
' period type and year. The form-level table dtContextReference holds every id written so far, and
' a context is written only when its id is not already there, so repeated calls for the same
' combination add nothing. Period dates come from the masked date fields on frmCompanyIndex, and
' qualified names take their prefixes from the form-level dtTaxonomy table, which must already be
' loaded.
Imports System.Windows.Forms
Imports System.IO
Imports Microsoft.Office.Interop
Imports System
Imports System.Xml
Imports System.Data.OleDb

Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the context id suffix into strInstanceDurationName and, when blnDoNotCreateReference
    ''' is False, writes the matching xbrli:context through textWriter. strType picks the period
    ''' kind: "I" gives an instant and "D" a duration, and any other value writes nothing.
    ''' strForYear is compared with the last four characters of strFY or strPreviousYear, or for
    ''' instants with the year before strPreviousYear. When it matches none of them, nothing is
    ''' written, but the suffix is still returned.
    ''' </summary>
    Private Sub CreateContextReferenceNew(ByVal strType As String, ByVal strForYear As String, ByVal strTableName As String, ByRef strInstanceDurationName As String, ByRef textWriter As XmlTextWriter, ByVal strMemberName As String, ByVal strPrefix As String, Optional ByVal strAxis1 As String = "", Optional ByVal strAxis1Member As String = "", Optional ByVal strAxis2 As String = "", Optional ByVal strAxis2Member As String = "", Optional ByVal strAxis3 As String = "", Optional ByVal strAxis3Member As String = "", Optional ByVal strRowNumber As String = "", Optional ByVal strSummationMember As String = "", Optional ByVal blnDoNotCreateReference As Boolean = False, Optional ByVal strScheduleName As String = "")

        ' The argument is ByRef, so it is cleared first. Otherwise the concatenations below would
        ' extend whatever text the caller passed in. The caller reads the finished suffix from
        ' this variable.
        strInstanceDurationName = ""

        ' The first axis member, when there is one, starts the suffix. Its form depends on the
        ' schedule name and on which axis it belongs to. The second and third members are appended
        ' after it.
        If strAxis1Member <> "" Then
            If strScheduleName <> "" Then
                ' A schedule name takes precedence over the axis checks. For example,
                ' strScheduleName "Sch1" with strAxis1Member "ShareMember" gives
                ' "Sch1-ShareMember".
                strInstanceDurationName = strScheduleName & "-" & strAxis1Member
            Else
                ' For these two axes the axis name is joined directly to the member with no
                ' separator. "CategoriesOfTradedGoodsAxis" with member "M1" gives
                ' "CategoriesOfTradedGoodsAxisM1", so the id differs from one built from the same
                ' member name on another axis.
                If strAxis1 = "CategoriesOfManufacturedAndTradedGoodsAxis" Or strAxis1 = "CategoriesOfTradedGoodsAxis" Then
                    strInstanceDurationName = strAxis1 & strAxis1Member
                Else
                    strInstanceDurationName = strAxis1Member
                End If
            End If
        Else
            ' With no first member, only this axis puts its own name into the suffix. The row
            ' number appended further down then separates the rows: row "4" gives
            ' "DirectorsAndKeyManagerialPersonnelAxis4". Any other axis without a member falls
            ' through to the member-name rule below.
            If strAxis1 = "DirectorsAndKeyManagerialPersonnelAxis" Then
                strInstanceDurationName = strAxis1
            End If
        End If
        ' The second member is joined with "-". If nothing came before it, it starts the suffix
        ' itself, so no leading dash appears.
        If strAxis2Member <> "" Then
            If strInstanceDurationName = "" Then
                strInstanceDurationName = strAxis2Member
            Else
                strInstanceDurationName = strInstanceDurationName & "-" & strAxis2Member
            End If
        End If
        ' The third member follows the same rule. With members A, B and C on all three axes, the
        ' suffix becomes "A-B-C".
        If strAxis3Member <> "" Then
            If strInstanceDurationName = "" Then
                strInstanceDurationName = strAxis3Member
            Else
                strInstanceDurationName = strInstanceDurationName & "-" & strAxis3Member
            End If
        End If
        ' When no axis contributed, the suffix falls back to strMemberName, with the row number
        ' attached directly when one is given: member "Cash" and row "2" give "Cash2".
        If strInstanceDurationName = "" Then
            If strRowNumber = "" Then
                strInstanceDurationName = strMemberName
            Else
                strInstanceDurationName = strMemberName & strRowNumber
            End If
        Else
            ' The row number is appended with no separator, so "A-B" with row "12" becomes
            ' "A-B12".
            If strRowNumber <> "" Then
                strInstanceDurationName = strInstanceDurationName & strRowNumber
            End If
        End If
        ' The summation member comes last, after any row number, joined with a dash: "A12" with
        ' summation "Total" gives "A12-Total".
        If strSummationMember <> "" Then
            strInstanceDurationName = strInstanceDurationName & "-" & strSummationMember
        End If

        ' These checks only show a message box when a name is missing from dtTaxonomy or has an
        ' empty Prefix, and execution carries on afterwards. The writing code further down reads
        ' Prefix from the first matching row without checking, so every axis and member passed
        ' must have a dtTaxonomy row.
        If strAxis1Member <> "" Then
            ' Select takes a DataTable filter expression. The name sits between single quotes, so
            ' it is compared exactly with ElementName.
            If dtTaxonomy.Select("ElementName='" & strAxis1Member & "'").Length = 0 Then
                MsgBox(strAxis1Member & strAxis1)
            ElseIf (strAxis1Member <> "") And (dtTaxonomy.Select("ElementName='" & strAxis1Member & "'")(0)("Prefix").ToString()) = "" Then
                MsgBox(strAxis1Member)
            End If
        End If

        ' Axis names are checked even when their member is empty, because typed dimensions also
        ' take the axis prefix from dtTaxonomy.
        If strAxis1 <> "" Then
            If dtTaxonomy.Select("ElementName='" & strAxis1 & "'").Length = 0 Then
                MsgBox(strAxis1)
            ElseIf (dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix").ToString()) = "" Then
                MsgBox(strAxis1)
            End If
        End If
        ' The second and third axes and members go through the same two checks, each reported
        ' separately.
        If strAxis2Member <> "" Then
            If dtTaxonomy.Select("ElementName='" & strAxis2Member & "'").Length = 0 Then
                MsgBox(strAxis2Member)
            ElseIf (dtTaxonomy.Select("ElementName='" & strAxis2Member & "'")(0)("Prefix").ToString()) = "" Then
                MsgBox(strAxis2Member)
            End If
        End If
        If strAxis2 <> "" Then
            If dtTaxonomy.Select("ElementName='" & strAxis2 & "'").Length = 0 Then
                MsgBox(strAxis2)
            ElseIf (dtTaxonomy.Select("ElementName='" & strAxis2 & "'")(0)("Prefix").ToString()) = "" Then
                MsgBox(strAxis2)
            End If
        End If
        If strAxis3Member <> "" Then
            If dtTaxonomy.Select("ElementName='" & strAxis3Member & "'").Length = 0 Then
                MsgBox(strAxis3Member)
            ElseIf (dtTaxonomy.Select("ElementName='" & strAxis3Member & "'")(0)("Prefix").ToString()) = "" Then
                MsgBox(strAxis3Member)
            End If
        End If
        If strAxis3 <> "" Then
            If dtTaxonomy.Select("ElementName='" & strAxis3 & "'").Length = 0 Then
                MsgBox(strAxis3)
            ElseIf (dtTaxonomy.Select("ElementName='" & strAxis3 & "'")(0)("Prefix").ToString()) = "" Then
                MsgBox(strAxis3)
            End If
        End If

        ' With blnDoNotCreateReference set, the caller gets only the suffix through the ByRef
        ' argument. Neither textWriter nor dtContextReference is touched.
        If blnDoNotCreateReference = False Then
            ' Instant context at the end of the previous year. The year in the id is the last four
            ' characters of strPreviousYear: if those are "2023" and the suffix is "ShareMember",
            ' the id is "I2023-ShareMember".
            If strType = "I" And strForYear = Microsoft.VisualBasic.Right(strPreviousYear, 4) Then
                ' dtContextReference serves as the set of ids already written. If this id is
                ' found, nothing is added or written, so each id appears once no matter how many
                ' facts refer to it.
                If dtContextReference.Select("ContextReference='" & "I" & Microsoft.VisualBasic.Right(strPreviousYear, 4) & "-" & strInstanceDurationName & "'").Length = 0 Then
                    Dim dtRow As DataRow
                    ' The new row records the id against intCompanyID. FY is always set to strFY,
                    ' whichever year the context covers, so every row added here carries strFY.
                    dtRow = dtContextReference.NewRow()
                    dtRow("CompanyID") = intCompanyID
                    dtRow("ContextReference") = "I" & Microsoft.VisualBasic.Right(strPreviousYear, 4) & "-" & strInstanceDurationName
                    dtRow("FY") = strFY
                    ' The row is added before any XML is written. A later call with the same
                    ' arguments finds it and skips, even if writing below is interrupted.
                    dtContextReference.Rows.Add(dtRow)

                    ' The context's id attribute repeats the stored id exactly. Facts point to
                    ' this id through their contextRef, so the two must match character for
                    ' character.
                    textWriter.WriteStartElement("xbrli:context")
                    textWriter.WriteAttributeString("id", "I" & Microsoft.VisualBasic.Right(strPreviousYear, 4) & "-" & strInstanceDurationName)
                    textWriter.WriteStartElement("xbrli:entity")
                    ' The entity identifier is the corporate ID text from frmCompanyIndex, written
                    ' under a fixed scheme attribute. Every context repeats it.
                    textWriter.WriteStartElement("xbrli:identifier", "")
                    textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN")
                    textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
                    textWriter.WriteEndElement()
                    textWriter.WriteEndElement()
                    textWriter.WriteStartElement("xbrli:period", "")
                    ' CDate parses the masked text using the current culture's date rules, and the
                    ' result is reformatted as yyyy-MM-dd. Text that is not a valid date raises an
                    ' exception here, after the row has already been added.
                    textWriter.WriteElementString("xbrli:instant", CDate(frmCompanyIndex.mskEndDatePY.Text).ToString("yyyy-MM-dd"))
                    textWriter.WriteEndElement()

                    ' Within the scenario, explicit members for axes 1 to 3 are written first and
                    ' typed members after them. When explicit and typed axes are mixed, the
                    ' element order therefore does not follow axis order.
                    textWriter.WriteStartElement("xbrli:scenario")
                    ' An explicit member writes the axis as the dimension attribute and the member
                    ' as the element text. Each is qualified with its own dtTaxonomy Prefix,
                    ' giving for example "p:ShareAxis" and "p:ShareMember".
                    If strAxis1Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        ' Both lookups index the first matching row directly. A name absent from
                        ' dtTaxonomy stops the routine with an exception here rather than with a
                        ' message.
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix").ToString() & ":" & strAxis1)
                        textWriter.WriteString(dtTaxonomy.Select("ElementName='" & strAxis1Member & "'")(0)("Prefix").ToString() & ":" & strAxis1Member)
                        textWriter.WriteEndElement()
                    End If
                    ' The second and third explicit members repeat the same pattern. An axis name
                    ' is needed whenever its member is given, since the dimension attribute is
                    ' built from it.
                    If strAxis2Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis2 & "'")(0)("Prefix").ToString() & ":" & strAxis2)
                        textWriter.WriteString(dtTaxonomy.Select("ElementName='" & strAxis2Member & "'")(0)("Prefix").ToString() & ":" & strAxis2Member)
                        textWriter.WriteEndElement()
                    End If
                    If strAxis3Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis3 & "'")(0)("Prefix").ToString() & ":" & strAxis3)
                        textWriter.WriteString(dtTaxonomy.Select("ElementName='" & strAxis3Member & "'")(0)("Prefix").ToString() & ":" & strAxis3Member)
                        textWriter.WriteEndElement()
                    End If
                    ' An axis given without a member is written as a typed dimension. Its value
                    ' comes from the row number, not from a taxonomy member.
                    If strAxis1Member = "" And (strAxis1 <> "") Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix").ToString() & ":" & strAxis1)
                        ' When GetDomainForAxis returns a name, the value is wrapped in that
                        ' element, qualified with the axis's prefix. When it returns nothing, the
                        ' text goes straight inside typedMember. The start here and the end
                        ' further down test the same condition, so the elements stay paired.
                        If GetDomainForAxis(strAxis1) <> "" Then
                            textWriter.WriteStartElement(dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix").ToString() & ":" & GetDomainForAxis(strAxis1), "")
                        End If
                        ' The value is "SrNo_" plus the row number, so row "3" gives "SrNo_3". An
                        ' empty row number leaves the element with no text.
                        If strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" & strRowNumber)
                        End If
                        If GetDomainForAxis(strAxis1) <> "" Then
                            textWriter.WriteEndElement()
                        End If
                        ' This closes typedMember. The inner domain element, if any, was closed
                        ' just before it.
                        textWriter.WriteEndElement()
                    End If
                    ' Typed handling for the second and third axes is the same. Every typed axis
                    ' in one context gets the same row number as its value.
                    If strAxis2Member = "" And (strAxis2 <> "") Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis2 & "'")(0)("Prefix").ToString() & ":" & strAxis2)
                        If GetDomainForAxis(strAxis2) <> "" Then
                            textWriter.WriteStartElement(dtTaxonomy.Select("ElementName='" & strAxis2 & "'")(0)("Prefix").ToString() & ":" & GetDomainForAxis(strAxis2), "")
                        End If
                        If strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" & strRowNumber)
                        End If
                        If GetDomainForAxis(strAxis2) <> "" Then
                            textWriter.WriteEndElement()
                        End If
                        textWriter.WriteEndElement()
                    End If
                    If strAxis3Member = "" And (strAxis3 <> "") Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis3 & "'")(0)("Prefix").ToString() & ":" & strAxis3)
                        If GetDomainForAxis(strAxis3) <> "" Then
                            textWriter.WriteStartElement(dtTaxonomy.Select("ElementName='" & strAxis3 & "'")(0)("Prefix").ToString() & ":" & GetDomainForAxis(strAxis3), "")
                        End If
                        If strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" & strRowNumber)
                        End If
                        If GetDomainForAxis(strAxis3) <> "" Then
                            textWriter.WriteEndElement()
                        End If
                        textWriter.WriteEndElement()
                    End If
                    ' These two calls close scenario and then context. The scenario element is
                    ' written even when no axis was passed, in which case it is left empty.
                    textWriter.WriteEndElement()
                    textWriter.WriteEndElement()
                End If
            End If

            ' Instant context at the end of the current year, keyed by the last four characters of
            ' strFY and dated from mskEndDate. The steps mirror the previous-year block. The
            ' blocks repeat the same scenario code, so a change to how members are written has to
            ' be repeated in each one.
            If strType = "I" And strForYear = Microsoft.VisualBasic.Right(strFY, 4) Then
                ' Lookups are per full id, year included. "I2024-X" and "I2023-X" are separate
                ' rows, and both contexts can exist in one document.
                If dtContextReference.Select("ContextReference='" & "I" & Microsoft.VisualBasic.Right(strFY, 4) & "-" & strInstanceDurationName & "'").Length = 0 Then
                    Dim dtRow As DataRow
                    dtRow = dtContextReference.NewRow()
                    dtRow("CompanyID") = intCompanyID
                    dtRow("ContextReference") = "I" & Microsoft.VisualBasic.Right(strFY, 4) & "-" & strInstanceDurationName
                    dtRow("FY") = strFY
                    dtContextReference.Rows.Add(dtRow)

                    textWriter.WriteStartElement("xbrli:context")
                    textWriter.WriteAttributeString("id", "I" & Microsoft.VisualBasic.Right(strFY, 4) & "-" & strInstanceDurationName)
                    textWriter.WriteStartElement("xbrli:entity")
                    textWriter.WriteStartElement("xbrli:identifier", "")
                    textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN")
                    textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
                    textWriter.WriteEndElement()
                    textWriter.WriteEndElement()
                    textWriter.WriteStartElement("xbrli:period", "")
                    ' The current-year instant uses only the end date field.
                    textWriter.WriteElementString("xbrli:instant", CDate(frmCompanyIndex.mskEndDate.Text).ToString("yyyy-MM-dd"))
                    textWriter.WriteEndElement()

                    ' The scenario content matches the previous-year instant. The same dimensions
                    ' produce the same suffix, so the two context ids differ only in their year.
                    textWriter.WriteStartElement("xbrli:scenario")
                    If strAxis1Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix").ToString() & ":" & strAxis1)
                        textWriter.WriteString(dtTaxonomy.Select("ElementName='" & strAxis1Member & "'")(0)("Prefix").ToString() & ":" & strAxis1Member)
                        textWriter.WriteEndElement()
                    End If
                    If strAxis2Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis2 & "'")(0)("Prefix").ToString() & ":" & strAxis2)
                        textWriter.WriteString(dtTaxonomy.Select("ElementName='" & strAxis2Member & "'")(0)("Prefix").ToString() & ":" & strAxis2Member)
                        textWriter.WriteEndElement()
                    End If
                    If strAxis3Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis3 & "'")(0)("Prefix").ToString() & ":" & strAxis3)
                        textWriter.WriteString(dtTaxonomy.Select("ElementName='" & strAxis3Member & "'")(0)("Prefix").ToString() & ":" & strAxis3Member)
                        textWriter.WriteEndElement()
                    End If
                    ' Typed members here follow the same pattern, including the optional domain
                    ' wrapper and the SrNo_ value.
                    If strAxis1Member = "" And (strAxis1 <> "") Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix").ToString() & ":" & strAxis1)
                        If GetDomainForAxis(strAxis1) <> "" Then
                            textWriter.WriteStartElement(dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix").ToString() & ":" & GetDomainForAxis(strAxis1), "")
                        End If
                        If strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" & strRowNumber)
                        End If
                        If GetDomainForAxis(strAxis1) <> "" Then
                            textWriter.WriteEndElement()
                        End If
                        textWriter.WriteEndElement()
                    End If
                    If strAxis2Member = "" And (strAxis2 <> "") Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis2 & "'")(0)("Prefix").ToString() & ":" & strAxis2)
                        If GetDomainForAxis(strAxis2) <> "" Then
                            textWriter.WriteStartElement(dtTaxonomy.Select("ElementName='" & strAxis2 & "'")(0)("Prefix").ToString() & ":" & GetDomainForAxis(strAxis2), "")
                        End If
                        If strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" & strRowNumber)
                        End If
                        If GetDomainForAxis(strAxis2) <> "" Then
                            textWriter.WriteEndElement()
                        End If
                        textWriter.WriteEndElement()
                    End If
                    If strAxis3Member = "" And (strAxis3 <> "") Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis3 & "'")(0)("Prefix").ToString() & ":" & strAxis3)
                        If GetDomainForAxis(strAxis3) <> "" Then
                            textWriter.WriteStartElement(dtTaxonomy.Select("ElementName='" & strAxis3 & "'")(0)("Prefix").ToString() & ":" & GetDomainForAxis(strAxis3), "")
                        End If
                        If strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" & strRowNumber)
                        End If
                        If GetDomainForAxis(strAxis3) <> "" Then
                            textWriter.WriteEndElement()
                        End If
                        textWriter.WriteEndElement()
                    End If
                    textWriter.WriteEndElement()
                    textWriter.WriteEndElement()
                End If
            End If

            ' Duration context for the previous year, with a "D" prefix: year "2023" and suffix
            ' "Sales" give "D2023-Sales". An instant and a duration for the same year and suffix
            ' are separate rows because the letter differs.
            If strType = "D" And strForYear = Microsoft.VisualBasic.Right(strPreviousYear, 4) Then
                If dtContextReference.Select("ContextReference='" & "D" & Microsoft.VisualBasic.Right(strPreviousYear, 4) & "-" & strInstanceDurationName & "'").Length = 0 Then
                    Dim dtRow As DataRow
                    dtRow = dtContextReference.NewRow()
                    dtRow("CompanyID") = intCompanyID
                    dtRow("ContextReference") = "D" & Microsoft.VisualBasic.Right(strPreviousYear, 4) & "-" & strInstanceDurationName
                    dtRow("FY") = strFY
                    dtContextReference.Rows.Add(dtRow)

                    textWriter.WriteStartElement("xbrli:context")
                    textWriter.WriteAttributeString("id", "D" & Microsoft.VisualBasic.Right(strPreviousYear, 4) & "-" & strInstanceDurationName)
                    textWriter.WriteStartElement("xbrli:entity")
                    textWriter.WriteStartElement("xbrli:identifier", "")
                    textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN")
                    textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
                    textWriter.WriteEndElement()
                    textWriter.WriteEndElement()
                    textWriter.WriteStartElement("xbrli:period", "")
                    ' A duration period carries both dates, start first and then end, taken from
                    ' the previous-year start and end fields. Both must parse as dates.
                    textWriter.WriteElementString("xbrli:startDate", CDate(frmCompanyIndex.mskStartDatePY.Text).ToString("yyyy-MM-dd"))
                    textWriter.WriteElementString("xbrli:endDate", CDate(frmCompanyIndex.mskEndDatePY.Text).ToString("yyyy-MM-dd"))
                    textWriter.WriteEndElement()

                    ' The scenario is identical to the instant blocks. Only the period element
                    ' distinguishes a duration context from an instant with the same suffix.
                    textWriter.WriteStartElement("xbrli:scenario")
                    If strAxis1Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix").ToString() & ":" & strAxis1)
                        textWriter.WriteString(dtTaxonomy.Select("ElementName='" & strAxis1Member & "'")(0)("Prefix").ToString() & ":" & strAxis1Member)
                        textWriter.WriteEndElement()
                    End If
                    If strAxis2Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis2 & "'")(0)("Prefix").ToString() & ":" & strAxis2)
                        textWriter.WriteString(dtTaxonomy.Select("ElementName='" & strAxis2Member & "'")(0)("Prefix").ToString() & ":" & strAxis2Member)
                        textWriter.WriteEndElement()
                    End If
                    If strAxis3Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis3 & "'")(0)("Prefix").ToString() & ":" & strAxis3)
                        textWriter.WriteString(dtTaxonomy.Select("ElementName='" & strAxis3Member & "'")(0)("Prefix").ToString() & ":" & strAxis3Member)
                        textWriter.WriteEndElement()
                    End If
                    ' Typed axis values again come from strRowNumber, so the same row number on
                    ' the same typed axis always produces the same scenario.
                    If strAxis1Member = "" And (strAxis1 <> "") Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix").ToString() & ":" & strAxis1)
                        If GetDomainForAxis(strAxis1) <> "" Then
                            textWriter.WriteStartElement(dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix").ToString() & ":" & GetDomainForAxis(strAxis1), "")
                        End If
                        If strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" & strRowNumber)
                        End If
                        If GetDomainForAxis(strAxis1) <> "" Then
                            textWriter.WriteEndElement()
                        End If
                        textWriter.WriteEndElement()
                    End If
                    If strAxis2Member = "" And (strAxis2 <> "") Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis2 & "'")(0)("Prefix").ToString() & ":" & strAxis2)
                        If GetDomainForAxis(strAxis2) <> "" Then
                            textWriter.WriteStartElement(dtTaxonomy.Select("ElementName='" & strAxis2 & "'")(0)("Prefix").ToString() & ":" & GetDomainForAxis(strAxis2), "")
                        End If
                        If strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" & strRowNumber)
                        End If
                        If GetDomainForAxis(strAxis2) <> "" Then
                            textWriter.WriteEndElement()
                        End If
                        textWriter.WriteEndElement()
                    End If
                    If strAxis3Member = "" And (strAxis3 <> "") Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis3 & "'")(0)("Prefix").ToString() & ":" & strAxis3)
                        If GetDomainForAxis(strAxis3) <> "" Then
                            textWriter.WriteStartElement(dtTaxonomy.Select("ElementName='" & strAxis3 & "'")(0)("Prefix").ToString() & ":" & GetDomainForAxis(strAxis3), "")
                        End If
                        If strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" & strRowNumber)
                        End If
                        If GetDomainForAxis(strAxis3) <> "" Then
                            textWriter.WriteEndElement()
                        End If
                        textWriter.WriteEndElement()
                    End If
                    textWriter.WriteEndElement()
                    textWriter.WriteEndElement()
                End If
            End If
            ' Duration context for the current year, keyed by strFY and dated from mskStartDate to
            ' mskEndDate.
            If strType = "D" And strForYear = Microsoft.VisualBasic.Right(strFY, 4) Then
                If dtContextReference.Select("ContextReference='" & "D" & Microsoft.VisualBasic.Right(strFY, 4) & "-" & strInstanceDurationName & "'").Length = 0 Then
                    Dim dtRow As DataRow
                    dtRow = dtContextReference.NewRow()
                    dtRow("CompanyID") = intCompanyID
                    dtRow("ContextReference") = "D" & Microsoft.VisualBasic.Right(strFY, 4) & "-" & strInstanceDurationName
                    dtRow("FY") = strFY
                    dtContextReference.Rows.Add(dtRow)

                    textWriter.WriteStartElement("xbrli:context")
                    textWriter.WriteAttributeString("id", "D" & Microsoft.VisualBasic.Right(strFY, 4) & "-" & strInstanceDurationName)
                    textWriter.WriteStartElement("xbrli:entity")
                    textWriter.WriteStartElement("xbrli:identifier", "")
                    textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN")
                    textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
                    textWriter.WriteEndElement()
                    textWriter.WriteEndElement()
                    textWriter.WriteStartElement("xbrli:period", "")
                    ' The start and end fields are read independently. Nothing here checks that
                    ' the start falls before the end.
                    textWriter.WriteElementString("xbrli:startDate", CDate(frmCompanyIndex.mskStartDate.Text).ToString("yyyy-MM-dd"))
                    textWriter.WriteElementString("xbrli:endDate", CDate(frmCompanyIndex.mskEndDate.Text).ToString("yyyy-MM-dd"))
                    textWriter.WriteEndElement()

                    ' Explicit members come first, then typed members, in the same order as the
                    ' other blocks.
                    textWriter.WriteStartElement("xbrli:scenario")
                    If strAxis1Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix").ToString() & ":" & strAxis1)
                        textWriter.WriteString(dtTaxonomy.Select("ElementName='" & strAxis1Member & "'")(0)("Prefix").ToString() & ":" & strAxis1Member)
                        textWriter.WriteEndElement()
                    End If
                    If strAxis2Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis2 & "'")(0)("Prefix").ToString() & ":" & strAxis2)
                        textWriter.WriteString(dtTaxonomy.Select("ElementName='" & strAxis2Member & "'")(0)("Prefix").ToString() & ":" & strAxis2Member)
                        textWriter.WriteEndElement()
                    End If
                    If strAxis3Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis3 & "'")(0)("Prefix").ToString() & ":" & strAxis3)
                        textWriter.WriteString(dtTaxonomy.Select("ElementName='" & strAxis3Member & "'")(0)("Prefix").ToString() & ":" & strAxis3Member)
                        textWriter.WriteEndElement()
                    End If
                    ' The typed member pattern repeats for each axis whose member is empty.
                    If strAxis1Member = "" And (strAxis1 <> "") Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix").ToString() & ":" & strAxis1)
                        If GetDomainForAxis(strAxis1) <> "" Then
                            textWriter.WriteStartElement(dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix").ToString() & ":" & GetDomainForAxis(strAxis1), "")
                        End If
                        If strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" & strRowNumber)
                        End If
                        If GetDomainForAxis(strAxis1) <> "" Then
                            textWriter.WriteEndElement()
                        End If
                        textWriter.WriteEndElement()
                    End If
                    If strAxis2Member = "" And (strAxis2 <> "") Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis2 & "'")(0)("Prefix").ToString() & ":" & strAxis2)
                        If GetDomainForAxis(strAxis2) <> "" Then
                            textWriter.WriteStartElement(dtTaxonomy.Select("ElementName='" & strAxis2 & "'")(0)("Prefix").ToString() & ":" & GetDomainForAxis(strAxis2), "")
                        End If
                        If strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" & strRowNumber)
                        End If
                        If GetDomainForAxis(strAxis2) <> "" Then
                            textWriter.WriteEndElement()
                        End If
                        textWriter.WriteEndElement()
                    End If
                    If strAxis3Member = "" And (strAxis3 <> "") Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis3 & "'")(0)("Prefix").ToString() & ":" & strAxis3)
                        If GetDomainForAxis(strAxis3) <> "" Then
                            textWriter.WriteStartElement(dtTaxonomy.Select("ElementName='" & strAxis3 & "'")(0)("Prefix").ToString() & ":" & GetDomainForAxis(strAxis3), "")
                        End If
                        If strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" & strRowNumber)
                        End If
                        If GetDomainForAxis(strAxis3) <> "" Then
                            textWriter.WriteEndElement()
                        End If
                        textWriter.WriteEndElement()
                    End If
                    textWriter.WriteEndElement()
                    textWriter.WriteEndElement()
                End If
            End If

            ' Instant one year before the previous year. Val reads the last four characters of
            ' strPreviousYear as a number and subtracts one: "2023" gives 2022, and ToString gives
            ' "2022". strForYear must therefore be passed as "2022" to reach this block.
            If strType = "I" And strForYear = (Val(Microsoft.VisualBasic.Right(strPreviousYear, 4)) - 1).ToString() Then
                ' The year expression is recomputed for the lookup, the new row and the id
                ' attribute. All three must stay identical, or the lookup would miss and duplicate
                ' contexts would be written.
                If dtContextReference.Select("ContextReference='" & "I" & (Val(Microsoft.VisualBasic.Right(strPreviousYear, 4)) - 1).ToString() & "-" & strInstanceDurationName & "'").Length = 0 Then
                    Dim dtRow As DataRow
                    dtRow = dtContextReference.NewRow()
                    dtRow("CompanyID") = intCompanyID
                    dtRow("ContextReference") = "I" & (Val(Microsoft.VisualBasic.Right(strPreviousYear, 4)) - 1).ToString() & "-" & strInstanceDurationName
                    dtRow("FY") = strFY
                    dtContextReference.Rows.Add(dtRow)

                    textWriter.WriteStartElement("xbrli:context")
                    textWriter.WriteAttributeString("id", "I" & (Val(Microsoft.VisualBasic.Right(strPreviousYear, 4)) - 1).ToString() & "-" & strInstanceDurationName)
                    textWriter.WriteStartElement("xbrli:entity")
                    textWriter.WriteStartElement("xbrli:identifier", "")
                    textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN")
                    textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
                    textWriter.WriteEndElement()
                    textWriter.WriteEndElement()
                    textWriter.WriteStartElement("xbrli:period", "")
                    ' The date is the day before the previous-year start date, not an end-date
                    ' field. A start on the first of April gives an instant on the last day of
                    ' March.
                    textWriter.WriteElementString("xbrli:instant", CDate(frmCompanyIndex.mskStartDatePY.Text).AddDays(-1).ToString("yyyy-MM-dd"))
                    textWriter.WriteEndElement()

                    ' The scenario content is the same as in the other blocks, so this context
                    ' differs from the previous-year instant only in its year and date.
                    textWriter.WriteStartElement("xbrli:scenario")
                    If strAxis1Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix").ToString() & ":" & strAxis1)
                        textWriter.WriteString(dtTaxonomy.Select("ElementName='" & strAxis1Member & "'")(0)("Prefix").ToString() & ":" & strAxis1Member)
                        textWriter.WriteEndElement()
                    End If
                    If strAxis2Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis2 & "'")(0)("Prefix").ToString() & ":" & strAxis2)
                        textWriter.WriteString(dtTaxonomy.Select("ElementName='" & strAxis2Member & "'")(0)("Prefix").ToString() & ":" & strAxis2Member)
                        textWriter.WriteEndElement()
                    End If
                    If strAxis3Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis3 & "'")(0)("Prefix").ToString() & ":" & strAxis3)
                        textWriter.WriteString(dtTaxonomy.Select("ElementName='" & strAxis3Member & "'")(0)("Prefix").ToString() & ":" & strAxis3Member)
                        textWriter.WriteEndElement()
                    End If
                    ' Typed members again carry the SrNo_ value inside the optional domain
                    ' element.
                    If strAxis1Member = "" And (strAxis1 <> "") Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix").ToString() & ":" & strAxis1)
                        If GetDomainForAxis(strAxis1) <> "" Then
                            textWriter.WriteStartElement(dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix").ToString() & ":" & GetDomainForAxis(strAxis1), "")
                        End If
                        If strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" & strRowNumber)
                        End If
                        If GetDomainForAxis(strAxis1) <> "" Then
                            textWriter.WriteEndElement()
                        End If
                        textWriter.WriteEndElement()
                    End If
                    If strAxis2Member = "" And (strAxis2 <> "") Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis2 & "'")(0)("Prefix").ToString() & ":" & strAxis2)
                        If GetDomainForAxis(strAxis2) <> "" Then
                            textWriter.WriteStartElement(dtTaxonomy.Select("ElementName='" & strAxis2 & "'")(0)("Prefix").ToString() & ":" & GetDomainForAxis(strAxis2), "")
                        End If
                        If strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" & strRowNumber)
                        End If
                        If GetDomainForAxis(strAxis2) <> "" Then
                            textWriter.WriteEndElement()
                        End If
                        textWriter.WriteEndElement()
                    End If
                    If strAxis3Member = "" And (strAxis3 <> "") Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis3 & "'")(0)("Prefix").ToString() & ":" & strAxis3)
                        If GetDomainForAxis(strAxis3) <> "" Then
                            textWriter.WriteStartElement(dtTaxonomy.Select("ElementName='" & strAxis3 & "'")(0)("Prefix").ToString() & ":" & GetDomainForAxis(strAxis3), "")
                        End If
                        If strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" & strRowNumber)
                        End If
                        If GetDomainForAxis(strAxis3) <> "" Then
                            textWriter.WriteEndElement()
                        End If
                        textWriter.WriteEndElement()
                    End If
                    ' These calls close scenario and context, leaving the writer at the same
                    ' nesting depth as before the context started.
                    textWriter.WriteEndElement()
                    textWriter.WriteEndElement()
                End If
            End If

        End If
    End Sub
End Class
