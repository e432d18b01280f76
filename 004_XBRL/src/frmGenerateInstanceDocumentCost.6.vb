' Writes the XBRL context elements of a cost-report instance document, one context per distinct
' combination of period kind, year and dimension members. The single method first builds a context
' name from the axis names, axis members, schedule name, member name and row number. It returns
' that name through a ByRef argument, so callers get the name even when nothing is written. Unless
' told not to, it then picks one of five period cases from the type letter and the requested year,
' looks up the full context id in the form-level table dtContextReference, and only when the id is
' absent records it there and writes the context to the supplied XmlTextWriter. Because that table
' is shared, each context id is written at most once for as long as the table keeps its rows,
' however many facts refer to it.
Imports System.Xml
Imports System.IO
Imports XBRL.Support.clsGenral
Imports System.Security.Cryptography
Partial Public Class frmGenerateInstanceDocumentCost
    Inherits Form

    ''' <summary>
    ''' Builds the context name for one fact and, when blnDoNotCreateReference is False, writes the
    ''' matching context if it is new. strType selects an instant ("I") or a duration ("D"); any
    ''' other letter writes nothing. strForYear is compared as text with the last four characters of
    ''' DRALETIX.strFY or DRALETIX.strPreviousYear, or with the previous year less one, so it must
    ''' be a four-character year in that same form. strPrefix qualifies every dimension and member
    ''' name and, with "-par" appended, the typed-domain element names. strTableName matters only
    ''' when choosing the typed domain for two axes. textWriter must be positioned where a context
    ''' element may start.
    ''' </summary>
    Private Sub CreateContextReferenceNew(ByVal strType As String, ByVal strForYear As String,
                                       ByVal strTableName As String,
                                       ByRef strInstanceDurationName As String,
                                       ByRef textWriter As XmlTextWriter,
                                       ByVal strMemberName As String,
                                       ByVal strPrefix As String,
                                       Optional ByVal strAxis1 As String = "", Optional ByVal strAxis1Member As String = "",
                                       Optional ByVal strAxis2 As String = "", Optional ByVal strAxis2Member As String = "",
                                       Optional ByVal strAxis3 As String = "", Optional ByVal strAxis3Member As String = "",
                                       Optional ByVal strRowNumber As String = "", Optional ByVal strSummationMember As String = "",
                                       Optional ByVal blnDoNotCreateReference As Boolean = False, Optional ByVal strScheduleName As String = "", Optional ByVal NameOfRelatedParty As String = "", Optional ByVal IdentificationDetailsForProductOrService As String = "")

        ' Cleared first because the argument is ByRef: otherwise text left in the caller's
        ' variable from an earlier call could survive into the new name through the appends below.
        strInstanceDurationName = ""

        ' An axis with a member contributes "axis-member", and the schedule name is put in front
        ' only here, for the first axis; for example schedule "S1", axis "XAxis" and member
        ' "YMember" give "S1-XAxis-YMember".
        If strAxis1Member <> "" Then
            If strScheduleName <> "" Then
                strInstanceDurationName = strScheduleName + "-" + strAxis1 + "-" + strAxis1Member
            Else
                ' Without a schedule name the first part is just "axis-member", for example
                ' "XAxis-YMember".
                strInstanceDurationName = strAxis1 + "-" + strAxis1Member
            End If
        Else
            ' An axis given without a member is written later as a typed dimension, so only the
            ' axis name enters the context name. The row number added further down is what keeps
            ' each row's context distinct.
            If strAxis1 <> "" Then
                strInstanceDurationName = strAxis1
            End If
        End If

        ' The second axis is appended after a hyphen, or starts the name when the first axis added
        ' nothing. Continuing the example, axis "ZAxis" with member "WMember" makes
        ' "S1-XAxis-YMember-ZAxis-WMember". The schedule name is never added for the second axis,
        ' even when it starts the name.
        If strAxis2Member <> "" Then
            If strInstanceDurationName = "" Then
                strInstanceDurationName = strAxis2 + "-" + strAxis2Member
            Else
                strInstanceDurationName = strInstanceDurationName + "-" + strAxis2 + "-" + strAxis2Member
            End If
        Else
            ' A typed second axis adds only its axis name, with no member part.
            If strAxis2 <> "" Then
                strInstanceDurationName = strInstanceDurationName + "-" + strAxis2
            End If
        End If

        ' The third axis follows the same naming rule as the second. In the scenario it only ever
        ' appears as an explicit member; no typed member is written for it.
        If strAxis3Member <> "" Then
            If strInstanceDurationName = "" Then
                strInstanceDurationName = strAxis3 + "-" + strAxis3Member
            Else
                strInstanceDurationName = strInstanceDurationName + "-" + strAxis3 + "-" + strAxis3Member
            End If
        Else
            If strAxis3 <> "" Then
                strInstanceDurationName = strInstanceDurationName + "-" + strAxis3
            End If
        End If

        ' With no axes at all, the context is named after strMemberName, with the row number
        ' joined directly, without a hyphen.
        If strInstanceDurationName = "" Then
            If strRowNumber = "" Then
                strInstanceDurationName = strMemberName
            Else
                strInstanceDurationName = strMemberName + strRowNumber
            End If
        End If

        ' Any row number is also placed after a final hyphen, which separates contexts for
        ' different rows of the same typed axis: axis "NameOfRelatedPartyAxis" with no member and
        ' row "2" yields "NameOfRelatedPartyAxis-2".
        If strRowNumber <> "" Then
            strInstanceDurationName = strInstanceDurationName + "-" + strRowNumber
        End If

        ' When the caller only needs the name, the method ends here; no table row and no XML are
        ' produced, but strInstanceDurationName still holds the name built above.
        If blnDoNotCreateReference = False Then
            ' Case 1: instant at the end of the previous year. Only the last four characters of
            ' strPreviousYear are used, so strForYear must equal them exactly as text, for example
            ' "2023" against a value ending in "2023".
            If strType = "I" And strForYear = Strings.Right(DRALETIX.strPreviousYear, 4) Then

                ' Each case builds its id as period letter, four-character year, hyphen, then the
                ' name. It writes the context only when no row of dtContextReference already has
                ' that id; the lookup is a DataTable filter expression with the id between single
                ' quotes.
                If dtContextReference.Select("ContextReference='" + "I" + Strings.Right(DRALETIX.strPreviousYear, 4) + "-" + strInstanceDurationName + "'").Length = 0 Then
                    Dim objRowRef As DataRow
                    ' The row is added before any XML is written, so later calls asking for the
                    ' same id find it and skip writing. In all five cases CompanyID and FY are
                    ' filled from the current company and DRALETIX.strFY, including the
                    ' previous-year contexts.
                    objRowRef = dtContextReference.NewRow()
                    objRowRef("CompanyID") = DRALETIX.intCompanyID
                    objRowRef("ContextReference") = "I" + Strings.Right(DRALETIX.strPreviousYear, 4) + "-" + strInstanceDurationName
                    objRowRef("FY") = DRALETIX.strFY
                    dtContextReference.Rows.Add(objRowRef)

                    ' The id attribute is the same string just stored in the table, so a fact's
                    ' contextRef resolves to this context only if it is built from the same
                    ' letter, year and name.
                    textWriter.WriteStartElement("xbrli:context") ''Start of xbrli:context block
                    textWriter.WriteAttributeString("id", "I" + Strings.Right(DRALETIX.strPreviousYear, 4) + "-" + strInstanceDurationName)
                    textWriter.WriteStartElement("xbrli:entity") ''Start of xbrli:entity block
                    ' The entity identifier uses a fixed scheme and takes its value from the
                    ' corporate ID text box on frmCompanyIndex as it reads at the moment of
                    ' writing.
                    textWriter.WriteStartElement("xbrli:identifier", "")
                    textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN")
                    textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
                    textWriter.WriteEndElement() ''End Of xbrli:identifier Node

                    textWriter.WriteEndElement() ''End Of xbrli:entity block

                    ' An instant context holds one xbrli:instant date; the duration cases further
                    ' down write xbrli:startDate and xbrli:endDate instead. All dates are written
                    ' as yyyy-MM-dd.
                    textWriter.WriteStartElement("xbrli:period", "") ''Start of xbrli:period block
                    ' The first six characters of strCYEndDate are taken as the day-and-month part
                    ' with its separators, and the previous year is appended. If strCYEndDate were
                    ' "31/03/2024" and the year "2023", CDate would read "31/03/2023" and the
                    ' output would be "2023-03-31". CDate parses using the current culture, so
                    ' these strings must be in a form it accepts.
                    textWriter.WriteElementString("xbrli:instant", CDate(strCYEndDate.Substring(0, 6) + Strings.Right(DRALETIX.strPreviousYear, 4)).ToString("yyyy-MM-dd"))
                    textWriter.WriteEndElement() ''End Of xbrli:period block

                    ' Explicit members come first, in axis order 1, 2, 3. Only axes that came with
                    ' a member are written here.
                    textWriter.WriteStartElement("xbrli:scenario") ''Start of xbrli:scenario block

                    If strAxis1Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        ' The dimension attribute names the axis and the element text names the
                        ' member, both qualified with strPrefix: prefix "p", axis "XAxis" and
                        ' member "YMember" give dimension "p:XAxis" and text "p:YMember".
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis1)
                        textWriter.WriteString(strPrefix + ":" + strAxis1Member)
                        textWriter.WriteEndElement() ''End Of xbrldi:explicitMember
                    End If
                    If strAxis2Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis2)
                        textWriter.WriteString(strPrefix + ":" + strAxis2Member)
                        textWriter.WriteEndElement() ''End Of xbrldi:explicitMember
                    End If
                    If strAxis3Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis3)
                        textWriter.WriteString(strPrefix + ":" + strAxis3Member)
                        textWriter.WriteEndElement() ''End Of xbrldi:explicitMember
                    End If

                    ' An empty first-axis member means the first axis is typed. This branch runs
                    ' whenever the axis-1 member is empty, so such calls must pass strAxis1 as one
                    ' of the typed axis names tested below.
                    If strAxis1Member = "" Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        ' The typed member's dimension attribute names the axis with the same
                        ' prefix. Its single child element, chosen below, carries the value.
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis1)
                        ' One of the following tests opens the domain child for the typed member.
                        ' Its element name is strPrefix, then "-par:", then the domain tied to the
                        ' axis.
                        If strAxis1 = "GeneralDetailsOfCostAuditorAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:DetailsOfCostAuditorDomain", "")
                        End If


                        ' The product-or-activity-group axis maps to the eight-digit code domain
                        ' for the "Cost - RelatedPartyTransactions" table and to the group domain
                        ' for every other table.
                        If strAxis1 = "IdentificationOfProductOrActivityGroupAxis" And strTableName <> "Cost - RelatedPartyTransactions" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityGroupDomain", "")
                        ElseIf strAxis1 = "IdentificationOfProductOrActivityGroupAxis" And strTableName = "Cost - RelatedPartyTransactions" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityEightDigitCodeDomain", "")
                        End If

                        ' Likewise, the manufactured-product-or-service axis switches to the
                        ' product-or-service code domain. Note that the table name tested here is
                        ' "Cost - RelatedPartyTransactions2015", not the name tested just above.
                        If strAxis1 = "IdentificationOfManufacturedProductOrServiceAxis" And strTableName <> "Cost - RelatedPartyTransactions2015" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ManufacturedProductOrServiceDomain", "")
                        ElseIf strAxis1 = "IdentificationOfManufacturedProductOrServiceAxis" And strTableName = "Cost - RelatedPartyTransactions2015" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrServiceCodeDomain", "")
                        End If

                        ' These two identification axes each map to one domain, whatever the
                        ' table.
                        If strAxis1 = "IdentificationDetailsForProductOrActivityAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityEightDigitCodeDomain", "")
                        End If
                        If strAxis1 = "IdentificationDetailsForProductOrServiceAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrServiceCodeDomain", "")
                        End If

                        ' The axes for incomes and expenses not considered in cost accounts, and
                        ' the related-party axis, also each have a single domain.
                        If strAxis1 = "DetailsOfIncomesNotConsideredInCostAccountsAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameOfIncomesNotConsideredInCostAccountsDomain", "")
                        End If
                        If strAxis1 = "DetailsOfExpensesNotConsideredInCostAccountsAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameOfExpensesNotConsideredInCostAccountsDomain", "")
                        End If
                        If strAxis1 = "NameOfRelatedPartyAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameofRelatedPartyDomain", "")
                        End If

                        ' The typed value is the related-party name or the product-or-service
                        ' identification for those two axes, and "SrNo_" plus the row number for
                        ' any other typed axis; with row "4" the text is "SrNo_4". With neither
                        ' special axis and no row number, the domain element is left empty.
                        If strAxis1 = "NameOfRelatedPartyAxis" Then
                            textWriter.WriteString(NameOfRelatedParty)
                        ElseIf strAxis1 = "IdentificationDetailsForProductOrServiceAxis" Then
                            textWriter.WriteString(IdentificationDetailsForProductOrService)
                        ElseIf strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" + strRowNumber)

                        End If
                        ' The first end call closes the domain element opened above and the second
                        ' closes xbrldi:typedMember. The pair balances only when strAxis1 matched
                        ' one of the domain tests.
                        textWriter.WriteEndElement() ''End Of xbrldi:typedMember
                        textWriter.WriteEndElement() ''End Of xbrldi:typedMember's Closing Node
                    End If

                    ' The second axis is typed only when it is named but has no member. This test
                    ' requires strAxis2 to be non-empty, so an absent second axis writes nothing
                    ' here. Domain choice and value follow the same rules as the first-axis block.
                    If strAxis2Member = "" And strAxis2 <> "" Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis2)
                        If strAxis2 = "GeneralDetailsOfCostAuditorAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:DetailsOfCostAuditorDomain", "")
                        End If

                        If strAxis2 = "IdentificationOfProductOrActivityGroupAxis" And strTableName <> "Cost - RelatedPartyTransactions" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityGroupDomain", "")
                        ElseIf strAxis2 = "IdentificationOfProductOrActivityGroupAxis" And strTableName = "Cost - RelatedPartyTransactions" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityEightDigitCodeDomain", "")
                        End If
                        If strAxis2 = "IdentificationOfManufacturedProductOrServiceAxis" And strTableName <> "Cost - RelatedPartyTransactions2015" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ManufacturedProductOrServiceDomain", "")
                        ElseIf strAxis2 = "IdentificationOfManufacturedProductOrServiceAxis" And strTableName = "Cost - RelatedPartyTransactions2015" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrServiceCodeDomain", "")
                        End If

                        If strAxis2 = "IdentificationDetailsForProductOrActivityAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityEightDigitCodeDomain", "")
                        End If
                        If strAxis2 = "IdentificationDetailsForProductOrServiceAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrServiceCodeDomain", "")
                        End If

                        If strAxis2 = "DetailsOfIncomesNotConsideredInCostAccountsAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameOfIncomesNotConsideredInCostAccountsDomain", "")
                        End If
                        If strAxis2 = "DetailsOfExpensesNotConsideredInCostAccountsAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameOfExpensesNotConsideredInCostAccountsDomain", "")
                        End If
                        If strAxis2 = "NameOfRelatedPartyAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameofRelatedPartyDomain", "")
                        End If

                        If strAxis2 = "NameOfRelatedPartyAxis" Then
                            textWriter.WriteString(NameOfRelatedParty)
                        ElseIf strAxis2 = "IdentificationDetailsForProductOrServiceAxis" Then
                            textWriter.WriteString(IdentificationDetailsForProductOrService)
                        ElseIf strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" + strRowNumber)
                        End If
                        textWriter.WriteEndElement() ''End Of xbrldi:typedMember
                        textWriter.WriteEndElement() ''End Of xbrldi:typedMember's Closing Node


                    End If
                    ' The scenario and then the context are closed, leaving the writer at the
                    ' level where the context started, ready for the next sibling.
                    textWriter.WriteEndElement() ''End Of xbrli:scenario

                    textWriter.WriteEndElement() ''End Of xbrli:context block

                End If
            End If

            ' Case 2: instant at the end of the current financial year, selected when strForYear
            ' equals the last four characters of strFY. The body repeats case 1, with that year in
            ' the id, the table row and the date.
            If strType = "I" And strForYear = Strings.Right(DRALETIX.strFY, 4) Then
                ' The id here starts with "I" and the current year, so it cannot collide with a
                ' case 1 id unless strFY and strPreviousYear end in the same four characters. In
                ' that event the earlier case has already stored it and this one writes nothing.
                If dtContextReference.Select("ContextReference='" + "I" + Strings.Right(DRALETIX.strFY, 4) + "-" + strInstanceDurationName + "'").Length = 0 Then
                    Dim objRowRef As DataRow
                    objRowRef = dtContextReference.NewRow()
                    objRowRef("CompanyID") = DRALETIX.intCompanyID
                    objRowRef("ContextReference") = "I" + Strings.Right(DRALETIX.strFY, 4) + "-" + strInstanceDurationName
                    objRowRef("FY") = DRALETIX.strFY
                    dtContextReference.Rows.Add(objRowRef)

                    textWriter.WriteStartElement("xbrli:context") ''Start of xbrli:context block
                    textWriter.WriteAttributeString("id", "I" + Strings.Right(DRALETIX.strFY, 4) + "-" + strInstanceDurationName)
                    textWriter.WriteStartElement("xbrli:entity") ''Start of xbrli:entity block
                    textWriter.WriteStartElement("xbrli:identifier", "")
                    textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN")
                    textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
                    textWriter.WriteEndElement() ''End Of xbrli:identifier Node

                    textWriter.WriteEndElement() ''End Of xbrli:entity block

                    textWriter.WriteStartElement("xbrli:period", "") ''Start of xbrli:period block
                    ' Uses the same day-and-month prefix of strCYEndDate as case 1, now joined
                    ' with the current year. If strFY ended in "2024" and strCYEndDate began
                    ' "31/03/", the instant would be 2024-03-31.
                    textWriter.WriteElementString("xbrli:instant", CDate(strCYEndDate.Substring(0, 6) + Strings.Right(DRALETIX.strFY, 4)).ToString("yyyy-MM-dd"))
                    textWriter.WriteEndElement() ''End Of xbrli:period block

                    textWriter.WriteStartElement("xbrli:scenario") ''Start of xbrli:scenario block

                    ' Explicit and typed members are written exactly as in case 1; the scenario
                    ' content does not depend on the period case.
                    If strAxis1Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis1)
                        textWriter.WriteString(strPrefix + ":" + strAxis1Member)
                        textWriter.WriteEndElement() ''End Of xbrldi:explicitMember
                    End If
                    If strAxis2Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis2)
                        textWriter.WriteString(strPrefix + ":" + strAxis2Member)
                        textWriter.WriteEndElement() ''End Of xbrldi:explicitMember
                    End If
                    If strAxis3Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis3)
                        textWriter.WriteString(strPrefix + ":" + strAxis3Member)
                        textWriter.WriteEndElement() ''End Of xbrldi:explicitMember
                    End If

                    ' First-axis typed member, with the same domain choice and value rules as in
                    ' case 1.
                    If strAxis1Member = "" Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis1)
                        If strAxis1 = "GeneralDetailsOfCostAuditorAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:DetailsOfCostAuditorDomain", "")
                        End If
                        If strAxis1 = "IdentificationOfProductOrActivityGroupAxis" And strTableName <> "Cost - RelatedPartyTransactions" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityGroupDomain", "")
                        ElseIf strAxis1 = "IdentificationOfProductOrActivityGroupAxis" And strTableName = "Cost - RelatedPartyTransactions" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityEightDigitCodeDomain", "")
                        End If

                        If strAxis1 = "IdentificationOfManufacturedProductOrServiceAxis" And strTableName <> "Cost - RelatedPartyTransactions2015" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ManufacturedProductOrServiceDomain", "")
                        ElseIf strAxis1 = "IdentificationOfManufacturedProductOrServiceAxis" And strTableName = "Cost - RelatedPartyTransactions2015" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrServiceCodeDomain", "")
                        End If
                        If strAxis1 = "IdentificationDetailsForProductOrActivityAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityEightDigitCodeDomain", "")
                        End If
                        If strAxis1 = "IdentificationDetailsForProductOrServiceAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrServiceCodeDomain", "")
                        End If
                        If strAxis1 = "DetailsOfIncomesNotConsideredInCostAccountsAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameOfIncomesNotConsideredInCostAccountsDomain", "")
                        End If
                        If strAxis1 = "DetailsOfExpensesNotConsideredInCostAccountsAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameOfExpensesNotConsideredInCostAccountsDomain", "")
                        End If
                        If strAxis1 = "NameOfRelatedPartyAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameofRelatedPartyDomain", "")
                        End If
                        If strAxis1 = "NameOfRelatedPartyAxis" Then
                            textWriter.WriteString(NameOfRelatedParty)
                        ElseIf strAxis1 = "IdentificationDetailsForProductOrServiceAxis" Then
                            textWriter.WriteString(IdentificationDetailsForProductOrService)
                        ElseIf strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" + strRowNumber)
                        End If

                        textWriter.WriteEndElement() ''End Of xbrldi:typedMember
                        textWriter.WriteEndElement() ''End Of xbrldi:typedMember's Closing Node
                    End If


                    ' Second-axis typed member, written only when the axis is named without a
                    ' member, as in case 1.
                    If strAxis2Member = "" And strAxis2 <> "" Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis2)
                        If strAxis2 = "GeneralDetailsOfCostAuditorAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:DetailsOfCostAuditorDomain", "")
                        End If

                        If strAxis2 = "IdentificationOfProductOrActivityGroupAxis" And strTableName <> "Cost - RelatedPartyTransactions" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityGroupDomain", "")
                        ElseIf strAxis2 = "IdentificationOfProductOrActivityGroupAxis" And strTableName = "Cost - RelatedPartyTransactions" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityEightDigitCodeDomain", "")
                        End If
                        If strAxis2 = "IdentificationOfManufacturedProductOrServiceAxis" And strTableName <> "Cost - RelatedPartyTransactions2015" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ManufacturedProductOrServiceDomain", "")
                        ElseIf strAxis2 = "IdentificationOfManufacturedProductOrServiceAxis" And strTableName = "Cost - RelatedPartyTransactions2015" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrServiceCodeDomain", "")
                        End If

                        If strAxis2 = "IdentificationDetailsForProductOrActivityAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityEightDigitCodeDomain", "")
                        End If
                        If strAxis2 = "IdentificationDetailsForProductOrServiceAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrServiceCodeDomain", "")
                        End If

                        If strAxis2 = "DetailsOfIncomesNotConsideredInCostAccountsAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameOfIncomesNotConsideredInCostAccountsDomain", "")
                        End If
                        If strAxis2 = "DetailsOfExpensesNotConsideredInCostAccountsAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameOfExpensesNotConsideredInCostAccountsDomain", "")
                        End If
                        If strAxis2 = "NameOfRelatedPartyAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameofRelatedPartyDomain", "")
                        End If

                        If strAxis2 = "NameOfRelatedPartyAxis" Then
                            textWriter.WriteString(NameOfRelatedParty)
                        ElseIf strAxis2 = "IdentificationDetailsForProductOrServiceAxis" Then
                            textWriter.WriteString(IdentificationDetailsForProductOrService)
                        ElseIf strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" + strRowNumber)

                        End If

                        textWriter.WriteEndElement() ''End Of xbrldi:typedMember
                        textWriter.WriteEndElement() ''End Of xbrldi:typedMember's Closing Node
                    End If

                    textWriter.WriteEndElement() ''End Of xbrli:scenario

                    textWriter.WriteEndElement() ''End Of xbrli:context block

                End If
            End If

            ' Case 3: duration covering the previous year. The id starts with "D", so a duration
            ' and an instant for the same year and name become separate contexts.
            If strType = "D" And strForYear = Strings.Right(DRALETIX.strPreviousYear, 4) Then
                If dtContextReference.Select("ContextReference='" + "D" + Strings.Right(DRALETIX.strPreviousYear, 4) + "-" + strInstanceDurationName + "'").Length = 0 Then
                    Dim objRowRef As DataRow
                    objRowRef = dtContextReference.NewRow()
                    objRowRef("CompanyID") = DRALETIX.intCompanyID
                    objRowRef("ContextReference") = "D" + Strings.Right(DRALETIX.strPreviousYear, 4) + "-" + strInstanceDurationName
                    objRowRef("FY") = DRALETIX.strFY
                    dtContextReference.Rows.Add(objRowRef)

                    textWriter.WriteStartElement("xbrli:context") ''Start of xbrli:context block
                    textWriter.WriteAttributeString("id", "D" + Strings.Right(DRALETIX.strPreviousYear, 4) + "-" + strInstanceDurationName)
                    textWriter.WriteStartElement("xbrli:entity") ''Start of xbrli:entity block
                    textWriter.WriteStartElement("xbrli:identifier", "")
                    textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN")
                    textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
                    textWriter.WriteEndElement() ''End Of xbrli:identifier Node

                    textWriter.WriteEndElement() ''End Of xbrli:entity block

                    textWriter.WriteStartElement("xbrli:period", "") ''Start of xbrli:period block
                    ' Unlike the other cases, both previous-year dates are taken whole from
                    ' strPYStartDate and strPYEndDate, rather than rebuilt from a day-and-month
                    ' prefix and a year.
                    textWriter.WriteElementString("xbrli:startDate", CDate(strPYStartDate).ToString("yyyy-MM-dd"))
                    textWriter.WriteElementString("xbrli:endDate", CDate(strPYEndDate).ToString("yyyy-MM-dd"))
                    textWriter.WriteEndElement() ''End Of xbrli:period block

                    textWriter.WriteStartElement("xbrli:scenario") ''Start of xbrli:scenario block

                    If strAxis1Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis1)
                        textWriter.WriteString(strPrefix + ":" + strAxis1Member)
                        textWriter.WriteEndElement() ''End Of xbrldi:explicitMember
                    End If
                    If strAxis2Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis2)
                        textWriter.WriteString(strPrefix + ":" + strAxis2Member)
                        textWriter.WriteEndElement() ''End Of xbrldi:explicitMember
                    End If
                    If strAxis3Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis3)
                        textWriter.WriteString(strPrefix + ":" + strAxis3Member)
                        textWriter.WriteEndElement() ''End Of xbrldi:explicitMember
                    End If

                    ' Typed members for case 3 follow the same rules as case 1.
                    If strAxis1Member = "" Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis1)
                        If strAxis1 = "GeneralDetailsOfCostAuditorAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:DetailsOfCostAuditorDomain", "")
                        End If

                        If strAxis1 = "IdentificationOfProductOrActivityGroupAxis" And strTableName <> "Cost - RelatedPartyTransactions" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityGroupDomain", "")
                        ElseIf strAxis1 = "IdentificationOfProductOrActivityGroupAxis" And strTableName = "Cost - RelatedPartyTransactions" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityEightDigitCodeDomain", "")
                        End If

                        If strAxis1 = "IdentificationOfManufacturedProductOrServiceAxis" And strTableName <> "Cost - RelatedPartyTransactions2015" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ManufacturedProductOrServiceDomain", "")
                        ElseIf strAxis1 = "IdentificationOfManufacturedProductOrServiceAxis" And strTableName = "Cost - RelatedPartyTransactions2015" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrServiceCodeDomain", "")
                        End If

                        If strAxis1 = "IdentificationDetailsForProductOrActivityAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityEightDigitCodeDomain", "")
                        End If
                        If strAxis1 = "IdentificationDetailsForProductOrServiceAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrServiceCodeDomain", "")
                        End If

                        If strAxis1 = "DetailsOfIncomesNotConsideredInCostAccountsAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameOfIncomesNotConsideredInCostAccountsDomain", "")
                        End If
                        If strAxis1 = "DetailsOfExpensesNotConsideredInCostAccountsAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameOfExpensesNotConsideredInCostAccountsDomain", "")
                        End If
                        If strAxis1 = "NameOfRelatedPartyAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameofRelatedPartyDomain", "")
                        End If
                        If strAxis1 = "NameOfRelatedPartyAxis" Then
                            textWriter.WriteString(NameOfRelatedParty)
                        ElseIf strAxis1 = "IdentificationDetailsForProductOrServiceAxis" Then
                            textWriter.WriteString(IdentificationDetailsForProductOrService)
                        ElseIf strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" + strRowNumber)
                        End If

                        textWriter.WriteEndElement() ''End Of xbrldi:typedMember
                        textWriter.WriteEndElement() ''End Of xbrldi:typedMember's Closing Node
                    End If

                    ' Second-axis typed member for the previous-year duration, again skipped when
                    ' the second axis is absent or has an explicit member.
                    If strAxis2Member = "" And strAxis2 <> "" Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis2)
                        If strAxis2 = "GeneralDetailsOfCostAuditorAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:DetailsOfCostAuditorDomain", "")
                        End If

                        If strAxis2 = "IdentificationOfProductOrActivityGroupAxis" And strTableName <> "Cost - RelatedPartyTransactions" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityGroupDomain", "")
                        ElseIf strAxis2 = "IdentificationOfProductOrActivityGroupAxis" And strTableName = "Cost - RelatedPartyTransactions" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityEightDigitCodeDomain", "")
                        End If
                        If strAxis2 = "IdentificationOfManufacturedProductOrServiceAxis" And strTableName <> "Cost - RelatedPartyTransactions2015" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ManufacturedProductOrServiceDomain", "")
                        ElseIf strAxis2 = "IdentificationOfManufacturedProductOrServiceAxis" And strTableName = "Cost - RelatedPartyTransactions2015" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrServiceCodeDomain", "")
                        End If

                        If strAxis2 = "IdentificationDetailsForProductOrActivityAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityEightDigitCodeDomain", "")
                        End If
                        If strAxis2 = "IdentificationDetailsForProductOrServiceAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrServiceCodeDomain", "")
                        End If

                        If strAxis2 = "DetailsOfIncomesNotConsideredInCostAccountsAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameOfIncomesNotConsideredInCostAccountsDomain", "")
                        End If
                        If strAxis2 = "DetailsOfExpensesNotConsideredInCostAccountsAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameOfExpensesNotConsideredInCostAccountsDomain", "")
                        End If
                        If strAxis2 = "NameOfRelatedPartyAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameofRelatedPartyDomain", "")
                        End If

                        If strAxis2 = "NameOfRelatedPartyAxis" Then
                            textWriter.WriteString(NameOfRelatedParty)
                        ElseIf strAxis2 = "IdentificationDetailsForProductOrServiceAxis" Then
                            textWriter.WriteString(IdentificationDetailsForProductOrService)
                        ElseIf strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" + strRowNumber)
                        End If

                        textWriter.WriteEndElement() ''End Of xbrldi:typedMember
                        textWriter.WriteEndElement() ''End Of xbrldi:typedMember's Closing Node
                    End If

                    textWriter.WriteEndElement() ''End Of xbrli:scenario

                    textWriter.WriteEndElement() ''End Of xbrli:context block

                End If
            End If


            ' Case 4: duration covering the current financial year, selected by the same year test
            ' as case 2 but with the "D" letter.
            If strType = "D" And strForYear = Strings.Right(DRALETIX.strFY, 4) Then
                If dtContextReference.Select("ContextReference='" + "D" + Strings.Right(DRALETIX.strFY, 4) + "-" + strInstanceDurationName + "'").Length = 0 Then
                    Dim objRowRef As DataRow
                    objRowRef = dtContextReference.NewRow()
                    objRowRef("CompanyID") = DRALETIX.intCompanyID
                    objRowRef("ContextReference") = "D" + Strings.Right(DRALETIX.strFY, 4) + "-" + strInstanceDurationName
                    objRowRef("FY") = DRALETIX.strFY
                    dtContextReference.Rows.Add(objRowRef)

                    textWriter.WriteStartElement("xbrli:context") ''Start of xbrli:context block
                    textWriter.WriteAttributeString("id", "D" + Strings.Right(DRALETIX.strFY, 4) + "-" + strInstanceDurationName)
                    textWriter.WriteStartElement("xbrli:entity") ''Start of xbrli:entity block
                    textWriter.WriteStartElement("xbrli:identifier", "")
                    textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN")
                    textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
                    textWriter.WriteEndElement() ''End Of xbrli:identifier Node

                    textWriter.WriteEndElement() ''End Of xbrli:entity block

                    textWriter.WriteStartElement("xbrli:period", "") ''Start of xbrli:period block
                    ' The start date joins the day and month of strCYStartDate with the first four
                    ' characters of strFY. The end date joins the day and month of strCYEndDate
                    ' with its last four. If strFY were "2023-2024", with start "01/04/..." and
                    ' end "31/03/...", the period would run from 2023-04-01 to 2024-03-31. So
                    ' strFY must carry the starting year at its front and the ending year at its
                    ' end.
                    textWriter.WriteElementString("xbrli:startDate", CDate(strCYStartDate.Substring(0, 6) + Strings.Left(DRALETIX.strFY, 4)).ToString("yyyy-MM-dd"))
                    textWriter.WriteElementString("xbrli:endDate", CDate(strCYEndDate.Substring(0, 6) + Strings.Right(DRALETIX.strFY, 4)).ToString("yyyy-MM-dd"))
                    textWriter.WriteEndElement() ''End Of xbrli:period block

                    textWriter.WriteStartElement("xbrli:scenario") ''Start of xbrli:scenario block

                    If strAxis1Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis1)
                        textWriter.WriteString(strPrefix + ":" + strAxis1Member)
                        textWriter.WriteEndElement() ''End Of xbrldi:explicitMember
                    End If
                    If strAxis2Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis2)
                        textWriter.WriteString(strPrefix + ":" + strAxis2Member)
                        textWriter.WriteEndElement() ''End Of xbrldi:explicitMember
                    End If
                    If strAxis3Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis3)
                        textWriter.WriteString(strPrefix + ":" + strAxis3Member)
                        textWriter.WriteEndElement() ''End Of xbrldi:explicitMember
                    End If

                    ' Scenario members for case 4 are built as in the earlier cases.
                    If strAxis1Member = "" Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis1)
                        If strAxis1 = "GeneralDetailsOfCostAuditorAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:DetailsOfCostAuditorDomain", "")
                        End If

                        If strAxis1 = "IdentificationOfProductOrActivityGroupAxis" And strTableName <> "Cost - RelatedPartyTransactions" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityGroupDomain", "")
                        ElseIf strAxis1 = "IdentificationOfProductOrActivityGroupAxis" And strTableName = "Cost - RelatedPartyTransactions" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityEightDigitCodeDomain", "")
                        End If
                        If strAxis1 = "IdentificationOfManufacturedProductOrServiceAxis" And strTableName <> "Cost - RelatedPartyTransactions2015" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ManufacturedProductOrServiceDomain", "")
                        ElseIf strAxis1 = "IdentificationOfManufacturedProductOrServiceAxis" And strTableName = "Cost - RelatedPartyTransactions2015" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrServiceCodeDomain", "")
                        End If
                        If strAxis1 = "IdentificationDetailsForProductOrActivityAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityEightDigitCodeDomain", "")
                        End If
                        If strAxis1 = "IdentificationDetailsForProductOrServiceAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrServiceCodeDomain", "")
                        End If
                        If strAxis1 = "DetailsOfIncomesNotConsideredInCostAccountsAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameOfIncomesNotConsideredInCostAccountsDomain", "")
                        End If
                        If strAxis1 = "DetailsOfExpensesNotConsideredInCostAccountsAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameOfExpensesNotConsideredInCostAccountsDomain", "")
                        End If
                        If strAxis1 = "NameOfRelatedPartyAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameofRelatedPartyDomain", "")
                        End If
                        If strAxis1 = "NameOfRelatedPartyAxis" Then
                            textWriter.WriteString(NameOfRelatedParty)
                        ElseIf strAxis1 = "IdentificationDetailsForProductOrServiceAxis" Then
                            textWriter.WriteString(IdentificationDetailsForProductOrService)
                        ElseIf strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" + strRowNumber)
                        End If

                        textWriter.WriteEndElement() ''End Of xbrldi:typedMember
                        textWriter.WriteEndElement() ''End Of xbrldi:typedMember's Closing Node
                    End If
                    ' Second-axis typed member for the current-year duration, with the same
                    ' conditions as before.
                    If strAxis2Member = "" And strAxis2 <> "" Then

                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis2)
                        If strAxis2 = "GeneralDetailsOfCostAuditorAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:DetailsOfCostAuditorDomain", "")
                        End If

                        If strAxis2 = "IdentificationOfProductOrActivityGroupAxis" And strTableName <> "Cost - RelatedPartyTransactions" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityGroupDomain", "")
                        ElseIf strAxis2 = "IdentificationOfProductOrActivityGroupAxis" And strTableName = "Cost - RelatedPartyTransactions" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityEightDigitCodeDomain", "")
                        End If
                        If strAxis2 = "IdentificationOfManufacturedProductOrServiceAxis" And strTableName <> "Cost - RelatedPartyTransactions2015" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ManufacturedProductOrServiceDomain", "")
                        ElseIf strAxis2 = "IdentificationOfManufacturedProductOrServiceAxis" And strTableName = "Cost - RelatedPartyTransactions2015" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrServiceCodeDomain", "")
                        End If

                        If strAxis2 = "IdentificationDetailsForProductOrActivityAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityEightDigitCodeDomain", "")
                        End If
                        If strAxis2 = "IdentificationDetailsForProductOrServiceAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrServiceCodeDomain", "")
                        End If

                        If strAxis2 = "DetailsOfIncomesNotConsideredInCostAccountsAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameOfIncomesNotConsideredInCostAccountsDomain", "")
                        End If
                        If strAxis2 = "DetailsOfExpensesNotConsideredInCostAccountsAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameOfExpensesNotConsideredInCostAccountsDomain", "")
                        End If
                        If strAxis2 = "NameOfRelatedPartyAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameofRelatedPartyDomain", "")
                        End If

                        If strAxis2 = "NameOfRelatedPartyAxis" Then
                            textWriter.WriteString(NameOfRelatedParty)
                        ElseIf strAxis2 = "IdentificationDetailsForProductOrServiceAxis" Then
                            textWriter.WriteString(IdentificationDetailsForProductOrService)
                        ElseIf strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" + strRowNumber)
                        End If

                        textWriter.WriteEndElement() ''End Of xbrldi:typedMember
                        textWriter.WriteEndElement() ''End Of xbrldi:typedMember's Closing Node
                    End If

                    textWriter.WriteEndElement() ''End Of xbrli:scenario

                    textWriter.WriteEndElement() ''End Of xbrli:context block

                End If
            End If


            ' Case 5: instant for the year before the previous one. Val reads the last four
            ' characters of strPreviousYear as a number and subtracts one, so "2023" gives 2022.
            ' strForYear must match the printed result, "2022". This year has an instant case
            ' only; there is no duration counterpart.
            If strType = "I" And strForYear = (Val(Strings.Right(DRALETIX.strPreviousYear, 4)) - 1).ToString Then
                If dtContextReference.Select("ContextReference='" + "I" + (Val(Strings.Right(DRALETIX.strPreviousYear, 4)) - 1).ToString + "-" + strInstanceDurationName + "'").Length = 0 Then
                    Dim objRowRef As DataRow
                    objRowRef = dtContextReference.NewRow()
                    objRowRef("CompanyID") = DRALETIX.intCompanyID
                    ' Val returns a Double, and a whole number such as 2022 prints without
                    ' decimals, so the stored id, the filter above and the id attribute all carry
                    ' the same four digits.
                    objRowRef("ContextReference") = "I" + (Val(Strings.Right(DRALETIX.strPreviousYear, 4)) - 1).ToString + "-" + strInstanceDurationName
                    objRowRef("FY") = DRALETIX.strFY
                    dtContextReference.Rows.Add(objRowRef)

                    textWriter.WriteStartElement("xbrli:context") ''Start of xbrli:context block
                    textWriter.WriteAttributeString("id", "I" + (Val(Strings.Right(DRALETIX.strPreviousYear, 4)) - 1).ToString + "-" + strInstanceDurationName)
                    textWriter.WriteStartElement("xbrli:entity") ''Start of xbrli:entity block
                    textWriter.WriteStartElement("xbrli:identifier", "")
                    textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN")
                    textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
                    textWriter.WriteEndElement() ''End Of xbrli:identifier Node

                    textWriter.WriteEndElement() ''End Of xbrli:entity block

                    textWriter.WriteStartElement("xbrli:period", "") ''Start of xbrli:period block
                    ' The date for this case depends on when the previous period starts. The day
                    ' and month from frmCompanyIndex.mskEndDate are joined with the computed year
                    ' and compared with the date in frmCompanyIndex.mskStartDatePY. If that end
                    ' date falls after the previous period's start, the instant is the day before
                    ' the start; otherwise it is built from strCYEndDate's day and month in the
                    ' computed year.
                    If CDate((frmCompanyIndex.mskEndDate.Text.Substring(0, 6) + (Val(Strings.Right(DRALETIX.strPreviousYear, 4)) - 1).ToString)).ToString("yyyy-MM-dd") > CDate(frmCompanyIndex.mskStartDatePY.Text) Then
                        ' Example: a previous period starting 01/01/2022, with end day and month
                        ' 31/03, gives 2022-03-31, which is later. The instant becomes 2021-12-31,
                        ' the day before the previous period began.
                        textWriter.WriteElementString("xbrli:instant", CDate(strPYStartDate).AddDays(-1).ToString("yyyy-MM-dd"))
                    Else
                        ' Example: a previous period starting 01/04/2022, with end day and month
                        ' 31/03, gives 2022-03-31, which is not later. Provided strCYEndDate
                        ' starts with the same day and month, 2022-03-31 itself is written.
                        textWriter.WriteElementString("xbrli:instant", CDate(strCYEndDate.Substring(0, 6) + (Val(Strings.Right(DRALETIX.strPreviousYear, 4)) - 1).ToString).ToString("yyyy-MM-dd"))
                    End If
                    textWriter.WriteEndElement() ''End Of xbrli:period block

                    textWriter.WriteStartElement("xbrli:scenario") ''Start of xbrli:scenario block

                    ' Scenario content for case 5 is built the same way as in the other four
                    ' cases.
                    If strAxis1Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis1)
                        textWriter.WriteString(strPrefix + ":" + strAxis1Member)
                        textWriter.WriteEndElement() ''End Of xbrldi:explicitMember
                    End If
                    If strAxis2Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis2)
                        textWriter.WriteString(strPrefix + ":" + strAxis2Member)
                        textWriter.WriteEndElement() ''End Of xbrldi:explicitMember
                    End If
                    If strAxis3Member <> "" Then
                        textWriter.WriteStartElement("xbrldi:explicitMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis3)
                        textWriter.WriteString(strPrefix + ":" + strAxis3Member)
                        textWriter.WriteEndElement() ''End Of xbrldi:explicitMember
                    End If

                    ' First-axis typed member, with the same domain and value rules as in case 1.
                    If strAxis1Member = "" Then
                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis1)

                        If strAxis1 = "GeneralDetailsOfCostAuditorAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:DetailsOfCostAuditorDomain", "")
                        End If

                        If strAxis1 = "IdentificationOfProductOrActivityGroupAxis" And strTableName <> "Cost - RelatedPartyTransactions" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityGroupDomain", "")
                        ElseIf strAxis1 = "IdentificationOfProductOrActivityGroupAxis" And strTableName = "Cost - RelatedPartyTransactions" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityEightDigitCodeDomain", "")
                        End If
                        If strAxis1 = "IdentificationOfManufacturedProductOrServiceAxis" And strTableName <> "Cost - RelatedPartyTransactions2015" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ManufacturedProductOrServiceDomain", "")
                        ElseIf strAxis1 = "IdentificationOfManufacturedProductOrServiceAxis" And strTableName = "Cost - RelatedPartyTransactions2015" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrServiceCodeDomain", "")
                        End If
                        If strAxis1 = "IdentificationDetailsForProductOrActivityAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityEightDigitCodeDomain", "")
                        End If
                        If strAxis1 = "IdentificationDetailsForProductOrServiceAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrServiceCodeDomain", "")
                        End If
                        If strAxis1 = "DetailsOfIncomesNotConsideredInCostAccountsAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameOfIncomesNotConsideredInCostAccountsDomain", "")
                        End If
                        If strAxis1 = "DetailsOfExpensesNotConsideredInCostAccountsAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameOfExpensesNotConsideredInCostAccountsDomain", "")
                        End If
                        If strAxis1 = "NameOfRelatedPartyAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameofRelatedPartyDomain", "")
                        End If
                        If strAxis1 = "NameOfRelatedPartyAxis" Then
                            textWriter.WriteString(NameOfRelatedParty)
                        ElseIf strAxis1 = "IdentificationDetailsForProductOrServiceAxis" Then
                            textWriter.WriteString(IdentificationDetailsForProductOrService)
                        ElseIf strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" + strRowNumber)
                        End If

                        textWriter.WriteEndElement() ''End Of xbrldi:typedMember
                        textWriter.WriteEndElement() ''End Of xbrldi:typedMember's Closing Node
                    End If
                    ' Second-axis typed member, written only when the second axis is named without
                    ' a member.
                    If strAxis2Member = "" And strAxis2 <> "" Then

                        textWriter.WriteStartElement("xbrldi:typedMember", "")
                        textWriter.WriteAttributeString("dimension", strPrefix + ":" + strAxis2)

                        If strAxis2 = "GeneralDetailsOfCostAuditorAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:DetailsOfCostAuditorDomain", "")
                        End If

                        If strAxis2 = "IdentificationOfProductOrActivityGroupAxis" And strTableName <> "Cost - RelatedPartyTransactions" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityGroupDomain", "")
                        ElseIf strAxis2 = "IdentificationOfProductOrActivityGroupAxis" And strTableName = "Cost - RelatedPartyTransactions" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityEightDigitCodeDomain", "")
                        End If
                        If strAxis2 = "IdentificationOfManufacturedProductOrServiceAxis" And strTableName <> "Cost - RelatedPartyTransactions2015" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ManufacturedProductOrServiceDomain", "")
                        ElseIf strAxis2 = "IdentificationOfManufacturedProductOrServiceAxis" And strTableName = "Cost - RelatedPartyTransactions2015" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrServiceCodeDomain", "")
                        End If

                        If strAxis2 = "IdentificationDetailsForProductOrActivityAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrActivityEightDigitCodeDomain", "")
                        End If
                        If strAxis2 = "IdentificationDetailsForProductOrServiceAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:ProductOrServiceCodeDomain", "")
                        End If

                        If strAxis2 = "DetailsOfIncomesNotConsideredInCostAccountsAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameOfIncomesNotConsideredInCostAccountsDomain", "")
                        End If
                        If strAxis2 = "DetailsOfExpensesNotConsideredInCostAccountsAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameOfExpensesNotConsideredInCostAccountsDomain", "")
                        End If
                        If strAxis2 = "NameOfRelatedPartyAxis" Then
                            textWriter.WriteStartElement(strPrefix + "-par:NameofRelatedPartyDomain", "")
                        End If

                        If strAxis2 = "NameOfRelatedPartyAxis" Then
                            textWriter.WriteString(NameOfRelatedParty)
                        ElseIf strAxis2 = "IdentificationDetailsForProductOrServiceAxis" Then
                            textWriter.WriteString(IdentificationDetailsForProductOrService)
                        ElseIf strRowNumber <> "" Then
                            textWriter.WriteString("SrNo_" + strRowNumber)
                        End If

                        textWriter.WriteEndElement() ''End Of xbrldi:typedMember
                        textWriter.WriteEndElement() ''End Of xbrldi:typedMember's Closing Node
                    End If

                    ' Closing the scenario and the context completes case 5. If strForYear matched
                    ' none of the five cases, no XML was written at all, although the name was
                    ' still returned.
                    textWriter.WriteEndElement() ''End Of xbrli:scenario

                    textWriter.WriteEndElement() ''End Of xbrli:context block

                End If
            End If

        End If

    End Sub
End Class
