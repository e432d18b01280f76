' Writes XBRL context elements for an instance document. Each context pairs the company identifier
' with either an instant date (id prefix "I") or a start/end duration (id prefix "D"), for the
' current year, the previous year or the year before that. Ids are the prefix plus a
' four-character year taken from the right of DRALETIX.strFY or DRALETIX.strPreviousYear, and
' dtContextReference is checked so that an id already listed there is not written again.
' CreateContextReferenceCYPY both checks and records ids in that table, while the single-purpose
' methods only check it. Dates are built by joining the day-and-month part of form-level date
' strings to the chosen year and passing the result through CDate, so those strings must parse
' under the current culture.
Imports XBRL.ClsConfiguration
Imports Microsoft.Office.Interop
Imports System.Xml
Partial Public Class frmGenerateInstanceDocumentCost
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses one of five context kinds from strType and strForYear, compared as exact strings. A
    ''' type other than "I" or "D", or a year matching none of the known years, writes nothing. For
    ''' example, with strFY "2023-2024" and strPreviousYear ending in "2023", ("D", "2024") gives id
    ''' D2024 and ("I", "2022") gives id I2022.
    ''' </summary>
    Private Sub CreateContextReferenceCYPY(ByVal strType As String, ByVal strForYear As String, ByRef textWriter As XmlTextWriter)
        Dim drContextReference As DataRow


        ' Instant at the previous year end: the day and month come from the current year end date
        ' and the year from strPreviousYear. For example, strCYEndDate "31/03/2024" gives the
        ' prefix "31/03/", and with "2023" that becomes 2023-03-31.
        If strType = "I" And strForYear = Strings.Right(DRALETIX.strPreviousYear, 4) Then
            ' An empty Select result means this id has not been written yet. The row added below
            ' makes later calls for the same id skip both the row and the XML.
            If dtContextReference.Select("ContextReference='I" + Strings.Right(DRALETIX.strPreviousYear, 4) + "'").Length = 0 Then
                drContextReference = dtContextReference.NewRow()
                drContextReference("CompanyID") = DRALETIX.intCompanyID
                drContextReference("ContextReference") = "I" + Strings.Right(DRALETIX.strPreviousYear, 4)
                ' FY always holds the current strFY, even for previous-year ids, so every row
                ' belongs to the year being generated.
                drContextReference("FY") = DRALETIX.strFY
                dtContextReference.Rows.Add(drContextReference)

                ' Each context holds an entity element, with the CIN-scheme identifier taken from
                ' the company form, and a period element. Both are closed before the context is
                ' closed, so the writer ends back at its starting depth.
                textWriter.WriteStartElement("xbrli:context")
                textWriter.WriteAttributeString("id", "I" + Strings.Right(DRALETIX.strPreviousYear, 4))
                textWriter.WriteStartElement("xbrli:entity")
                textWriter.WriteStartElement("xbrli:identifier", "")
                textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN")
                textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteStartElement("xbrli:period", "")
                ' Substring(0, 6) needs strCYEndDate to have at least six characters, or it
                ' throws.
                textWriter.WriteElementString("xbrli:instant", CDate(strCYEndDate.Substring(0, 6) + Strings.Right(DRALETIX.strPreviousYear, 4)).ToString("yyyy-MM-dd"))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()

            End If
        End If

        ' Current year end instant: the same day and month, with the year taken from the right of
        ' strFY.
        If strType = "I" And strForYear = Strings.Right(DRALETIX.strFY, 4) Then
            If dtContextReference.Select("ContextReference='I" + Strings.Right(DRALETIX.strFY, 4) + "'").Length = 0 Then
                drContextReference = dtContextReference.NewRow()
                drContextReference("CompanyID") = DRALETIX.intCompanyID
                drContextReference("ContextReference") = "I" + Strings.Right(DRALETIX.strFY, 4)
                drContextReference("FY") = DRALETIX.strFY
                dtContextReference.Rows.Add(drContextReference)

                textWriter.WriteStartElement("xbrli:context")
                textWriter.WriteAttributeString("id", "I" + Strings.Right(DRALETIX.strFY, 4))
                textWriter.WriteStartElement("xbrli:entity")
                textWriter.WriteStartElement("xbrli:identifier", "")
                textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN")
                textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteStartElement("xbrli:period", "")
                textWriter.WriteElementString("xbrli:instant", CDate(strCYEndDate.Substring(0, 6) + Strings.Right(DRALETIX.strFY, 4)).ToString("yyyy-MM-dd"))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
            End If
        End If

        ' Previous-year duration: strPYStartDate and strPYEndDate are used as they are, not
        ' rebuilt from a year.
        If strType = "D" And strForYear = Strings.Right(DRALETIX.strPreviousYear, 4) Then
            If dtContextReference.Select("ContextReference='D" + Strings.Right(DRALETIX.strPreviousYear, 4) + "'").Length = 0 Then
                drContextReference = dtContextReference.NewRow()
                drContextReference("CompanyID") = DRALETIX.intCompanyID
                drContextReference("ContextReference") = "D" + Strings.Right(DRALETIX.strPreviousYear, 4)
                drContextReference("FY") = DRALETIX.strFY
                dtContextReference.Rows.Add(drContextReference)

                textWriter.WriteStartElement("xbrli:context")
                textWriter.WriteAttributeString("id", "D" + Strings.Right(DRALETIX.strPreviousYear, 4))
                textWriter.WriteStartElement("xbrli:entity")
                textWriter.WriteStartElement("xbrli:identifier", "")
                textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN")
                textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteStartElement("xbrli:period", "")
                textWriter.WriteElementString("xbrli:startDate", CDate(strPYStartDate).ToString("yyyy-MM-dd"))
                textWriter.WriteElementString("xbrli:endDate", CDate(strPYEndDate).ToString("yyyy-MM-dd"))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()

            End If
        End If

        ' Current-year duration: the start takes its year from the left of strFY and the end from
        ' the right. For example, strFY "2023-2024" with starts "01/04/…" and ends "31/03/…" gives
        ' 2023-04-01 to 2024-03-31.
        If strType = "D" And strForYear = Strings.Right(DRALETIX.strFY, 4) Then
            If dtContextReference.Select("ContextReference='D" + Strings.Right(DRALETIX.strFY, 4) + "'").Length = 0 Then
                drContextReference = dtContextReference.NewRow()
                drContextReference("CompanyID") = DRALETIX.intCompanyID
                drContextReference("ContextReference") = "D" + Strings.Right(DRALETIX.strFY, 4)
                drContextReference("FY") = DRALETIX.strFY
                dtContextReference.Rows.Add(drContextReference)

                textWriter.WriteStartElement("xbrli:context")
                textWriter.WriteAttributeString("id", "D" + Strings.Right(DRALETIX.strFY, 4))
                textWriter.WriteStartElement("xbrli:entity")
                textWriter.WriteStartElement("xbrli:identifier", "")
                textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN")
                textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteStartElement("xbrli:period", "")
                textWriter.WriteElementString("xbrli:startDate", CDate(strCYStartDate.Substring(0, 6) + Strings.Left(DRALETIX.strFY, 4)).ToString("yyyy-MM-dd"))
                textWriter.WriteElementString("xbrli:endDate", CDate(strCYEndDate.Substring(0, 6) + Strings.Right(DRALETIX.strFY, 4)).ToString("yyyy-MM-dd"))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
            End If
        End If

        ' The year before the previous year is Val of the last four characters minus 1, so "2023"
        ' gives "2022". A non-numeric tail makes Val return 0, which gives "-1".
        If strType = "I" And strForYear = CStr(Val(Strings.Right(DRALETIX.strPreviousYear, 4)) - 1) Then
            If dtContextReference.Select("ContextReference='I" + CStr(Val(Strings.Right(DRALETIX.strPreviousYear, 4)) - 1) + "'").Length = 0 Then
                drContextReference = dtContextReference.NewRow()
                drContextReference("CompanyID") = DRALETIX.intCompanyID
                drContextReference("ContextReference") = "I" + CStr(Val(Strings.Right(DRALETIX.strPreviousYear, 4)) - 1)
                drContextReference("FY") = DRALETIX.strFY
                dtContextReference.Rows.Add(drContextReference)

                textWriter.WriteStartElement("xbrli:context")
                textWriter.WriteAttributeString("id", "I" + CStr(Val(Strings.Right(DRALETIX.strPreviousYear, 4)) - 1))
                textWriter.WriteStartElement("xbrli:entity")
                textWriter.WriteStartElement("xbrli:identifier", "")
                textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN")
                textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
                textWriter.WriteStartElement("xbrli:period", "")
                ' Decides the opening instant. If the year-end day and month from mskEndDate,
                ' placed in that earlier year, fall after the previous-year start, the day before
                ' that start is used. Otherwise the current year end's day and month in that year
                ' are used. For example, with a 31/03 end and a PY start of 01/04/2022, 2022-03-31
                ' is not later, so the else branch gives 2022-03-31.
                If CDate(frmCompanyIndex.mskEndDate.Text.Substring(0, 6) & (CStr(Val(Strings.Right(DRALETIX.strPreviousYear, 4)) - 1))).ToString("yyyy-MM-dd") > CDate(strPYStartDate) Then
                    textWriter.WriteElementString("xbrli:instant", CDate(strPYStartDate).AddDays(-1).ToString("yyyy-MM-dd"))
                Else
                    textWriter.WriteElementString("xbrli:instant", CDate(strCYEndDate.Substring(0, 6) + CStr(Val(Strings.Right(DRALETIX.strPreviousYear, 4)) - 1)).ToString("yyyy-MM-dd"))
                End If
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Writes the previous-year instant context when its id is absent from dtContextReference. It
    ''' adds no row, so the table is unchanged afterwards, and a second call writes the context
    ''' again unless the caller records the id.
    ''' </summary>
    Private Sub CreateContextReferencePYInstance(ByRef textWriter As XmlTextWriter)

        If dtContextReference.Select("ContextReference='I" + Strings.Right(DRALETIX.strPreviousYear, 4) + "'").Length = 0 Then
            textWriter.WriteStartElement("xbrli:context")
            textWriter.WriteAttributeString("id", "I" + Strings.Right(DRALETIX.strPreviousYear, 4))
            textWriter.WriteStartElement("xbrli:entity")
            textWriter.WriteStartElement("xbrli:identifier", "")
            textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN")
            textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
            textWriter.WriteStartElement("xbrli:period", "")
            ' Same date rule as the matching branch of CreateContextReferenceCYPY: the current
            ' year end's day and month, with the previous year's four digits.
            textWriter.WriteElementString("xbrli:instant", CDate(strCYEndDate.Substring(0, 6) + Strings.Right(DRALETIX.strPreviousYear, 4)).ToString("yyyy-MM-dd"))
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()

        End If
    End Sub

    ''' <summary>
    ''' The strCYEndDate parameter hides the form-level field of the same name, so the caller's
    ''' value supplies the day and month. As with the other single-purpose methods, no row is added
    ''' to dtContextReference.
    ''' </summary>
    Private Sub CreateContextReferenceCYInstance(ByRef textWriter As XmlTextWriter, ByVal strCYEndDate As String)

        If dtContextReference.Select("ContextReference='I" + Strings.Right(DRALETIX.strFY, 4) + "'").Length = 0 Then
            textWriter.WriteStartElement("xbrli:context")
            textWriter.WriteAttributeString("id", "I" + Strings.Right(DRALETIX.strFY, 4))
            textWriter.WriteStartElement("xbrli:entity")
            textWriter.WriteStartElement("xbrli:identifier", "")
            textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN")
            textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
            textWriter.WriteStartElement("xbrli:period", "")
            textWriter.WriteElementString("xbrli:instant", CDate(strCYEndDate.Substring(0, 6) + Strings.Right(DRALETIX.strFY, 4)).ToString("yyyy-MM-dd"))
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
        End If

    End Sub

    ''' <summary>
    ''' Writes the previous-year duration from strPYStartDate and strPYEndDate when id "D" plus the
    ''' previous year is not yet listed. It records nothing in the table.
    ''' </summary>
    Private Sub CreateContextReferencePYDuration(ByRef textWriter As XmlTextWriter)

        If dtContextReference.Select("ContextReference='D" + Strings.Right(DRALETIX.strPreviousYear, 4) + "'").Length = 0 Then
            textWriter.WriteStartElement("xbrli:context")
            textWriter.WriteAttributeString("id", "D" + Strings.Right(DRALETIX.strPreviousYear, 4))
            textWriter.WriteStartElement("xbrli:entity")
            textWriter.WriteStartElement("xbrli:identifier", "")
            textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN")
            textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
            textWriter.WriteStartElement("xbrli:period", "")
            textWriter.WriteElementString("xbrli:startDate", CDate(strPYStartDate).ToString("yyyy-MM-dd"))
            textWriter.WriteElementString("xbrli:endDate", CDate(strPYEndDate).ToString("yyyy-MM-dd"))
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
        End If
    End Sub

    ''' <summary>
    ''' Writes the current-year duration when its id is not listed. The start year comes from the
    ''' left four characters of strFY and the end year from the right four.
    ''' </summary>
    Private Sub CreateContextReferenceCYDuration(ByRef textWriter As XmlTextWriter)

        If dtContextReference.Select("ContextReference='D" + Strings.Right(DRALETIX.strFY, 4) + "'").Length = 0 Then
            textWriter.WriteStartElement("xbrli:context")
            textWriter.WriteAttributeString("id", "D" + Strings.Right(DRALETIX.strFY, 4))
            textWriter.WriteStartElement("xbrli:entity")
            textWriter.WriteStartElement("xbrli:identifier", "")
            textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN")
            textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
            textWriter.WriteStartElement("xbrli:period", "")
            textWriter.WriteElementString("xbrli:startDate", CDate(strCYStartDate.Substring(0, 6) + Strings.Left(DRALETIX.strFY, 4)).ToString("yyyy-MM-dd"))
            textWriter.WriteElementString("xbrli:endDate", CDate(strCYEndDate.Substring(0, 6) + Strings.Right(DRALETIX.strFY, 4)).ToString("yyyy-MM-dd"))
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
        End If

    End Sub


    ''' <summary>
    ''' Writes the instant context for the year before the previous year, with the id built by the
    ''' same Val-minus-one rule. It records nothing in dtContextReference.
    ''' </summary>
    Private Sub CreateContextReferencePYofPYInstance(ByRef textWriter As XmlTextWriter)

        If dtContextReference.Select("ContextReference='I" + CStr(Val(Strings.Right(DRALETIX.strPreviousYear, 4)) - 1) + "'").Length = 0 Then
            textWriter.WriteStartElement("xbrli:context")
            textWriter.WriteAttributeString("id", "I" + CStr(Val(Strings.Right(DRALETIX.strPreviousYear, 4)) - 1))
            textWriter.WriteStartElement("xbrli:entity")
            textWriter.WriteStartElement("xbrli:identifier", "")
            textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN")
            textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
            textWriter.WriteStartElement("xbrli:period", "")
            ' Unlike the matching branch of CreateContextReferenceCYPY, the candidate date is
            ' compared with strCYStartDate rather than strPYStartDate. The earlier branch still
            ' falls back to the day before the previous-year start. For example, a 31/12 year end
            ' in 2022 compared with a current start of 01/04/2023 is not later, so the else branch
            ' gives 2022-12-31.
            If CDate(frmCompanyIndex.mskEndDate.Text.Substring(0, 6) & (CStr(Val(Strings.Right(DRALETIX.strPreviousYear, 4)) - 1))).ToString("yyyy-MM-dd") > CDate(strCYStartDate) Then
                textWriter.WriteElementString("xbrli:instant", CDate(strPYStartDate).AddDays(-1).ToString("yyyy-MM-dd"))
            Else
                textWriter.WriteElementString("xbrli:instant", CDate(strCYEndDate.Substring(0, 6) + CStr(Val(Strings.Right(DRALETIX.strPreviousYear, 4)) - 1)).ToString("yyyy-MM-dd"))
            End If
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
        End If
    End Sub


End Class
