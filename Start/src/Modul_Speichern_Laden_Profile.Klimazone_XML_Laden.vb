Imports System.Xml

Imports System.Reflection


Partial Module Modul_Speichern_Laden_Profile


	''' <summary>
	''' Streams the XML file node by node. Each text node is written to the shared field chosen by
	''' the name of the most recent element start tag. File order does not matter, only the tag
	''' names. Values are handed over as strings, and any conversion follows the type of the target
	''' field.
	''' </summary>
	Public Sub Klima_XML_Laden(ByVal Datei As String)
		' Declared before the Try and set to Nothing so the Catch can tell whether a reader exists
		' to close. If creating the reader throws, the variable stays Nothing and the Catch goes
		' straight to the message.
		Dim XmlRw_File As XmlReader = Nothing
		' One Try spans creation, the whole read loop and the final Close. A failure at any node
		' stops the loop at once, no later tag is looked at, and every shared field not yet
		' reached keeps what it held before the call.
		Try
			' Starts at -1 so that a file without any Strahlungsintensitaet attribute leaves this
			' value negative.
			Dim ElementValueAttributStrahlungsint As Single = -1
			' Holds the name of the most recent start tag other than Strahlungsintensitaet. Its
			' empty start value matches no Case label, so text read before any such tag changes
			' nothing.
			Dim Elementname As String = ""
			' Holds only the text node being handled. Each new text node overwrites it before any
			' assignment, so no value carries over from one tag to the next.
			Dim ElementValue As String = ""


			' With no resolver, external DTDs and entities referenced by the file are not fetched.
			XmlRw_File = New XmlTextReader(Datei) With {.XmlResolver = Nothing}
			' Inside this With a leading dot means the reader, so .Read, .Name, .Value,
			' .AttributeCount and .Close below all act on XmlRw_File until the nested With blocks
			' rebind the dot.
			With XmlRw_File
				' Read returns False once the end of the document is passed, which ends the loop
				' normally. Read does not visit attributes itself. They are reached only through
				' MoveToNextAttribute in the Element branch.
				While .Read()
					' Only start tags and text nodes matter. End tags, whitespace, comments, the
					' XML declaration and processing instructions match neither Case and pass
					' without touching any field.
					Select Case .NodeType
						' Raised for ordinary start tags and for self-closing ones alike. A
						' self-closing AT_Jan still becomes Elementname, but no text node follows,
						' so nothing is assigned for it. .Name includes any namespace prefix, so
						' an element written as p:AT_Jan matches none of the Case labels.
						Case XmlNodeType.Element

							' A Strahlungsintensitaet element does not update Elementname. Any
							' text directly inside it is mapped under the element name read before
							' it.
							If .Name = "Strahlungsintensitaet" Then
								' The AttributeCount check only skips the attribute loop for
								' elements that have none. MoveToNextAttribute would return False
								' at once in that case as well.
								If .AttributeCount > 0 Then
									' MoveToNextAttribute leaves the reader on the last attribute.
									' The next Read still continues with the element's content.
									While .MoveToNextAttribute
										' Each attribute overwrites the previous one, so only the
										' last attribute of the last such element remains. The
										' String to Single conversion follows the current culture.
										' A value that cannot be converted throws, which ends the
										' whole load in the Catch block.
										ElementValueAttributStrahlungsint = .Value
									End While
								End If
							Else
								' Elementname is not cleared on end tags. Text that follows a
								' closing tag is therefore assigned to the element opened last.
								' Indentation between tags arrives as Whitespace nodes rather than
								' Text, so it never reaches the mapping below.
								If .Name <> "" Then Elementname = .Name
							End If
						' CDATA sections come as their own node type and are not read.
						Case XmlNodeType.Text
							' Empty elements produce no Text node at all, so this branch only ever
							' sees real content. Any field whose tag is missing or empty in the
							' file keeps the value it held before the call. Nothing is reset
							' first, so a partial file leaves the old dataset mixed with the new
							' one.
							If (.Value <> "") Then
								' The text is copied before the nested With blocks open, because
								' inside them a leading dot refers to the Strahlungsintensitaet or
								' Klimazone structure and .Value would no longer read the node. A
								' value split by a comment, such as an AT_Jan element holding 5,
								' then a comment, then 6, arrives as two text nodes. The field
								' ends up with 6.
								ElementValue = .Value

								' Both Select blocks run for every text node. Their tag names
								' never overlap: "Tab8_" here versus "AT_", "IT_" and "Klima_"
								' below. So each text node changes at most one field, and a tag in
								' neither list is skipped without notice. If a tag appears twice
								' in the file, the later value wins.
								With VB_Konstante.Strahlungsintensitaet
									' Each Case compares the whole string. A tag with any extra or
									' changed part, such as Tab8_H_Jan2 or Tab8_H_Januar, matches
									' nothing here.
									Select Case Elementname
										' This table holds only January, July and September. There
										' are nine rows (H for Horizontal, eight orientations, T
										' for Temperatur, D for Diffuse) times three months,
										' giving 33 tags.
										Case "Tab8_H_Jan"
											' This table keeps its horizontal row under
											' .Horizontal. The Klimazone table below keeps its
											' horizontal values under .Solar_0 instead, so the two
											' are filled from differently named tags and members.
											.Horizontal.Januar = ElementValue
										Case "Tab8_H_Jul"
											.Horizontal.Juli = ElementValue
										Case "Tab8_H_Sep"
											.Horizontal.September = ElementValue

										' Each orientation row follows the same three-tag pattern,
										' where Tab8_<row>_Jan, _Jul and _Sep go to .<row>.Januar,
										' .Juli and .September. A tag for any other month, such as
										' Tab8_S_Aug, is not read into this table.
										Case "Tab8_S_Jan"
											.S.Januar = ElementValue
										Case "Tab8_S_Jul"
											.S.Juli = ElementValue
										Case "Tab8_S_Sep"
											.S.September = ElementValue

										' If the file lacks the matching Tab8_SO_ tags, the SO row
										' keeps whatever Januar, Juli and September values an
										' earlier load left in it.
										Case "Tab8_SO_Jan"
											.SO.Januar = ElementValue
										Case "Tab8_SO_Jul"
											.SO.Juli = ElementValue
										Case "Tab8_SO_Sep"
											.SO.September = ElementValue

										Case "Tab8_SW_Jan"
											.SW.Januar = ElementValue
										Case "Tab8_SW_Jul"
											.SW.Juli = ElementValue
										Case "Tab8_SW_Sep"
											.SW.September = ElementValue

										' Row names in tag and member match letter for letter
										' here. Tab8_O_Jul lands in .O.Juli, and only the month
										' suffix is shortened.
										Case "Tab8_O_Jan"
											.O.Januar = ElementValue
										Case "Tab8_O_Jul"
											.O.Juli = ElementValue
										Case "Tab8_O_Sep"
											.O.September = ElementValue

										' Each of the eight orientation rows appears exactly once
										' in this table, so a second W tag in the file can only
										' overwrite, never add.
										Case "Tab8_W_Jan"
											.W.Januar = ElementValue
										Case "Tab8_W_Jul"
											.W.Juli = ElementValue
										Case "Tab8_W_Sep"
											.W.September = ElementValue

										Case "Tab8_NW_Jan"
											.NW.Januar = ElementValue
										Case "Tab8_NW_Jul"
											.NW.Juli = ElementValue
										Case "Tab8_NW_Sep"
											.NW.September = ElementValue

										Case "Tab8_NO_Jan"
											.NO.Januar = ElementValue
										Case "Tab8_NO_Jul"
											.NO.Juli = ElementValue
										Case "Tab8_NO_Sep"
											.NO.September = ElementValue

										' N is the last orientation row. The two rows after it,
										' Temperatur and Diffuse, are not orientations but use the
										' same three-month pattern.
										Case "Tab8_N_Jan"
											.N.Januar = ElementValue
										Case "Tab8_N_Jul"
											.N.Juli = ElementValue
										Case "Tab8_N_Sep"
											.N.September = ElementValue

										' Temperatur shares this table and its three-month
										' pattern, so its tags start with Tab8_T_. They are
										' separate from the twelve-month AT_ and IT_ tags handled
										' below.
										Case "Tab8_T_Jan"
											.Temperatur.Januar = ElementValue
										Case "Tab8_T_Jul"
											.Temperatur.Juli = ElementValue
										Case "Tab8_T_Sep"
											.Temperatur.September = ElementValue

										' Diffuse closes this table. A tag not matched by the 33
										' labels of this Select is only considered by the
										' Klimazone Select that follows.
										Case "Tab8_D_Jan"
											.Diffuse.Januar = ElementValue
										Case "Tab8_D_Jul"
											.Diffuse.Juli = ElementValue
										Case "Tab8_D_Sep"
											.Diffuse.September = ElementValue
									End Select
								End With
								' The layout below is fixed. AT_ and IT_ each have twelve months
								' plus Jahr, making 26 tags. Klima_Name is one tag. Klima_H_0 has
								' 13 tags. Then eight orientations times four tilts (30, 45, 60,
								' 90) times 13 give 416 tags, for 456 in total.
								With VB_Konstante.Klimazone
									' The labels are unique across both lists, so the order of the
									' Case labels affects only how many comparisons run before a
									' hit, never which field is written.
									Select Case Elementname
										' Jahr is read as its own tag, like the months. Nothing
										' here checks that it agrees with the twelve monthly
										' values.
										Case "AT_Jan"
											' Tag suffixes and member names differ in spelling.
											' Mrz maps to Maerz, and Jun and Jul map to Juni and
											' Juli. For example, AT_Mrz with the text 4.1 ends up
											' in .Aussentemperatur.Maerz.
											.Aussentemperatur.Januar = ElementValue
										Case "AT_Feb"
											.Aussentemperatur.Februar = ElementValue
										Case "AT_Mrz"
											.Aussentemperatur.Maerz = ElementValue
										Case "AT_Apr"
											.Aussentemperatur.April = ElementValue
										Case "AT_Mai"
											.Aussentemperatur.Mai = ElementValue
										Case "AT_Jun"
											.Aussentemperatur.Juni = ElementValue
										Case "AT_Jul"
											.Aussentemperatur.Juli = ElementValue
										Case "AT_Aug"
											.Aussentemperatur.August = ElementValue
										Case "AT_Sep"
											.Aussentemperatur.September = ElementValue
										Case "AT_Okt"
											.Aussentemperatur.Oktober = ElementValue
										Case "AT_Nov"
											.Aussentemperatur.November = ElementValue
										Case "AT_Dez"
											.Aussentemperatur.Dezember = ElementValue
										' AT_Jahr completes the thirteen AT_ tags. A file with
										' only the twelve monthly tags leaves
										' .Aussentemperatur.Jahr at its earlier value.
										Case "AT_Jahr"
											.Aussentemperatur.Jahr = ElementValue

										' The IT_ tags mirror the AT_ tags one for one, with the
										' same thirteen suffixes, but write into .Innentemperatur.
										' A file may carry one set without the other, and the
										' missing set keeps its old values.
										Case "IT_Jan"
											.Innentemperatur.Januar = ElementValue
										Case "IT_Feb"
											.Innentemperatur.Februar = ElementValue
										Case "IT_Mrz"
											.Innentemperatur.Maerz = ElementValue
										Case "IT_Apr"
											.Innentemperatur.April = ElementValue
										Case "IT_Mai"
											.Innentemperatur.Mai = ElementValue
										Case "IT_Jun"
											.Innentemperatur.Juni = ElementValue
										Case "IT_Jul"
											.Innentemperatur.Juli = ElementValue
										Case "IT_Aug"
											.Innentemperatur.August = ElementValue
										Case "IT_Sep"
											.Innentemperatur.September = ElementValue
										Case "IT_Okt"
											.Innentemperatur.Oktober = ElementValue
										Case "IT_Nov"
											.Innentemperatur.November = ElementValue
										Case "IT_Dez"
											.Innentemperatur.Dezember = ElementValue
										Case "IT_Jahr"
											.Innentemperatur.Jahr = ElementValue

										' This is the only tag whose text is altered before it is
										' stored. Every other tag is assigned exactly as read. A
										' name holding the long form followed by further words
										' keeps those words after the shortening.
										Case "Klima_Name"
											' Replace is case-sensitive by default. Only an exact
											' occurrence of the first string is shortened to the
											' second, and every other name is stored unchanged.
											' The match may sit anywhere inside the name, not only
											' at its start.
											.Name = Replace(ElementValue, "Referenzklima Deutschland (EnEV 2012)", "Referenzklima Deutschland")

										' Tilt 0 is stored once on Klimazone itself, not per
										' orientation like the tilted surfaces further down.
										Case "Klima_H_0_Jan"
											' These 13 tags carry H and 0 in the tag but write to
											' .Solar_0 directly on Klimazone. No tag of the form
											' Klima_S_0_Jan exists, so no orientation has a tilt-0
											' member filled here.
											.Solar_0.Januar = ElementValue
										Case "Klima_H_0_Feb"
											.Solar_0.Februar = ElementValue
										Case "Klima_H_0_Mrz"
											.Solar_0.Maerz = ElementValue
										Case "Klima_H_0_Apr"
											.Solar_0.April = ElementValue
										Case "Klima_H_0_Mai"
											.Solar_0.Mai = ElementValue
										Case "Klima_H_0_Jun"
											.Solar_0.Juni = ElementValue
										Case "Klima_H_0_Jul"
											.Solar_0.Juli = ElementValue
										Case "Klima_H_0_Aug"
											.Solar_0.August = ElementValue
										Case "Klima_H_0_Sep"
											.Solar_0.September = ElementValue
										Case "Klima_H_0_Okt"
											.Solar_0.Oktober = ElementValue
										Case "Klima_H_0_Nov"
											.Solar_0.November = ElementValue
										Case "Klima_H_0_Dez"
											.Solar_0.Dezember = ElementValue
										Case "Klima_H_0_Jahr"
											' Klima_H_0_Jahr ends the tilt-0 group. Before the
											' orientation blocks the list holds 26 temperature
											' tags, 1 name tag and these 13, which is 40 in all.
											.Solar_0.Jahr = ElementValue

										' From here on, every tag of the form
										' Klima_<orientation>_<tilt>_<month> maps to
										' .<orientation>.Solar_<tilt>.<month>. For example,
										' Klima_SW_45_Okt goes to .SW.Solar_45.Oktober. Month
										' suffixes are the short forms Jan, Feb, Mrz, Apr, Mai,
										' Jun, Jul, Aug, Sep, Okt, Nov, Dez and Jahr. A tag
										' spelled any other way is ignored.
										Case "Klima_S_30_Jan"
											' The S block opens the per-orientation tags. Four
											' tilts times 13 suffixes give 52 cases, and each of
											' the eight orientation blocks has the same 52.
											.S.Solar_30.Januar = ElementValue
										Case "Klima_S_30_Feb"
											.S.Solar_30.Februar = ElementValue
										Case "Klima_S_30_Mrz"
											.S.Solar_30.Maerz = ElementValue
										Case "Klima_S_30_Apr"
											.S.Solar_30.April = ElementValue
										Case "Klima_S_30_Mai"
											.S.Solar_30.Mai = ElementValue
										Case "Klima_S_30_Jun"
											.S.Solar_30.Juni = ElementValue
										Case "Klima_S_30_Jul"
											.S.Solar_30.Juli = ElementValue
										Case "Klima_S_30_Aug"
											.S.Solar_30.August = ElementValue
										Case "Klima_S_30_Sep"
											.S.Solar_30.September = ElementValue
										Case "Klima_S_30_Okt"
											.S.Solar_30.Oktober = ElementValue
										Case "Klima_S_30_Nov"
											.S.Solar_30.November = ElementValue
										Case "Klima_S_30_Dez"
											.S.Solar_30.Dezember = ElementValue
										Case "Klima_S_30_Jahr"
											.S.Solar_30.Jahr = ElementValue

										' Each tilt is a separate member, so a tilt missing from
										' the file leaves that member's thirteen values untouched
										' while the other tilts of the same orientation are
										' updated.
										Case "Klima_S_45_Jan"
											.S.Solar_45.Januar = ElementValue
										Case "Klima_S_45_Feb"
											.S.Solar_45.Februar = ElementValue
										Case "Klima_S_45_Mrz"
											.S.Solar_45.Maerz = ElementValue
										Case "Klima_S_45_Apr"
											.S.Solar_45.April = ElementValue
										Case "Klima_S_45_Mai"
											.S.Solar_45.Mai = ElementValue
										Case "Klima_S_45_Jun"
											.S.Solar_45.Juni = ElementValue
										Case "Klima_S_45_Jul"
											.S.Solar_45.Juli = ElementValue
										Case "Klima_S_45_Aug"
											.S.Solar_45.August = ElementValue
										Case "Klima_S_45_Sep"
											.S.Solar_45.September = ElementValue
										Case "Klima_S_45_Okt"
											.S.Solar_45.Oktober = ElementValue
										Case "Klima_S_45_Nov"
											.S.Solar_45.November = ElementValue
										Case "Klima_S_45_Dez"
											.S.Solar_45.Dezember = ElementValue
										Case "Klima_S_45_Jahr"
											.S.Solar_45.Jahr = ElementValue

										' The tilt part of the tag must be 30, 45, 60 or 90. A tag
										' such as Klima_S_75_Jan has no Case and is dropped.
										Case "Klima_S_60_Jan"
											.S.Solar_60.Januar = ElementValue
										Case "Klima_S_60_Feb"
											.S.Solar_60.Februar = ElementValue
										Case "Klima_S_60_Mrz"
											.S.Solar_60.Maerz = ElementValue
										Case "Klima_S_60_Apr"
											.S.Solar_60.April = ElementValue
										Case "Klima_S_60_Mai"
											.S.Solar_60.Mai = ElementValue
										Case "Klima_S_60_Jun"
											.S.Solar_60.Juni = ElementValue
										Case "Klima_S_60_Jul"
											.S.Solar_60.Juli = ElementValue
										Case "Klima_S_60_Aug"
											.S.Solar_60.August = ElementValue
										Case "Klima_S_60_Sep"
											.S.Solar_60.September = ElementValue
										Case "Klima_S_60_Okt"
											.S.Solar_60.Oktober = ElementValue
										Case "Klima_S_60_Nov"
											.S.Solar_60.November = ElementValue
										Case "Klima_S_60_Dez"
											.S.Solar_60.Dezember = ElementValue
										Case "Klima_S_60_Jahr"
											.S.Solar_60.Jahr = ElementValue

										' Tilt 90 completes the S block, and Klima_S_90_Jahr is
										' its 52nd case.
										Case "Klima_S_90_Jan"
											.S.Solar_90.Januar = ElementValue
										Case "Klima_S_90_Feb"
											.S.Solar_90.Februar = ElementValue
										Case "Klima_S_90_Mrz"
											.S.Solar_90.Maerz = ElementValue
										Case "Klima_S_90_Apr"
											.S.Solar_90.April = ElementValue
										Case "Klima_S_90_Mai"
											.S.Solar_90.Mai = ElementValue
										Case "Klima_S_90_Jun"
											.S.Solar_90.Juni = ElementValue
										Case "Klima_S_90_Jul"
											.S.Solar_90.Juli = ElementValue
										Case "Klima_S_90_Aug"
											.S.Solar_90.August = ElementValue
										Case "Klima_S_90_Sep"
											.S.Solar_90.September = ElementValue
										Case "Klima_S_90_Okt"
											.S.Solar_90.Oktober = ElementValue
										Case "Klima_S_90_Nov"
											.S.Solar_90.November = ElementValue
										Case "Klima_S_90_Dez"
											.S.Solar_90.Dezember = ElementValue
										Case "Klima_S_90_Jahr"
											.S.Solar_90.Jahr = ElementValue

										' The SO block repeats the S layout exactly, with only the
										' orientation part of tag and member changed.
										' Klima_SO_60_Feb goes to .SO.Solar_60.Februar.
										Case "Klima_SO_30_Jan"
											.SO.Solar_30.Januar = ElementValue
										Case "Klima_SO_30_Feb"
											.SO.Solar_30.Februar = ElementValue
										Case "Klima_SO_30_Mrz"
											.SO.Solar_30.Maerz = ElementValue
										Case "Klima_SO_30_Apr"
											.SO.Solar_30.April = ElementValue
										Case "Klima_SO_30_Mai"
											.SO.Solar_30.Mai = ElementValue
										Case "Klima_SO_30_Jun"
											.SO.Solar_30.Juni = ElementValue
										Case "Klima_SO_30_Jul"
											.SO.Solar_30.Juli = ElementValue
										Case "Klima_SO_30_Aug"
											.SO.Solar_30.August = ElementValue
										Case "Klima_SO_30_Sep"
											.SO.Solar_30.September = ElementValue
										Case "Klima_SO_30_Okt"
											.SO.Solar_30.Oktober = ElementValue
										Case "Klima_SO_30_Nov"
											.SO.Solar_30.November = ElementValue
										Case "Klima_SO_30_Dez"
											.SO.Solar_30.Dezember = ElementValue
										Case "Klima_SO_30_Jahr"
											.SO.Solar_30.Jahr = ElementValue

										' The parts of the tag come in a fixed order of
										' orientation, then tilt, then month. A tag with parts
										' swapped, such as Klima_45_SO_Jan, matches nothing.
										Case "Klima_SO_45_Jan"
											.SO.Solar_45.Januar = ElementValue
										Case "Klima_SO_45_Feb"
											.SO.Solar_45.Februar = ElementValue
										Case "Klima_SO_45_Mrz"
											.SO.Solar_45.Maerz = ElementValue
										Case "Klima_SO_45_Apr"
											.SO.Solar_45.April = ElementValue
										Case "Klima_SO_45_Mai"
											.SO.Solar_45.Mai = ElementValue
										Case "Klima_SO_45_Jun"
											.SO.Solar_45.Juni = ElementValue
										Case "Klima_SO_45_Jul"
											.SO.Solar_45.Juli = ElementValue
										Case "Klima_SO_45_Aug"
											.SO.Solar_45.August = ElementValue
										Case "Klima_SO_45_Sep"
											.SO.Solar_45.September = ElementValue
										Case "Klima_SO_45_Okt"
											.SO.Solar_45.Oktober = ElementValue
										Case "Klima_SO_45_Nov"
											.SO.Solar_45.November = ElementValue
										Case "Klima_SO_45_Dez"
											.SO.Solar_45.Dezember = ElementValue
										Case "Klima_SO_45_Jahr"
											.SO.Solar_45.Jahr = ElementValue

										' When editing, tag and member must stay in step. A Case
										' whose tag says 60 but whose member says Solar_45 would
										' still compile and write into the wrong tilt.
										Case "Klima_SO_60_Jan"
											.SO.Solar_60.Januar = ElementValue
										Case "Klima_SO_60_Feb"
											.SO.Solar_60.Februar = ElementValue
										Case "Klima_SO_60_Mrz"
											.SO.Solar_60.Maerz = ElementValue
										Case "Klima_SO_60_Apr"
											.SO.Solar_60.April = ElementValue
										Case "Klima_SO_60_Mai"
											.SO.Solar_60.Mai = ElementValue
										Case "Klima_SO_60_Jun"
											.SO.Solar_60.Juni = ElementValue
										Case "Klima_SO_60_Jul"
											.SO.Solar_60.Juli = ElementValue
										Case "Klima_SO_60_Aug"
											.SO.Solar_60.August = ElementValue
										Case "Klima_SO_60_Sep"
											.SO.Solar_60.September = ElementValue
										Case "Klima_SO_60_Okt"
											.SO.Solar_60.Oktober = ElementValue
										Case "Klima_SO_60_Nov"
											.SO.Solar_60.November = ElementValue
										Case "Klima_SO_60_Dez"
											.SO.Solar_60.Dezember = ElementValue
										Case "Klima_SO_60_Jahr"
											.SO.Solar_60.Jahr = ElementValue

										Case "Klima_SO_90_Jan"
											.SO.Solar_90.Januar = ElementValue
										Case "Klima_SO_90_Feb"
											.SO.Solar_90.Februar = ElementValue
										Case "Klima_SO_90_Mrz"
											.SO.Solar_90.Maerz = ElementValue
										Case "Klima_SO_90_Apr"
											.SO.Solar_90.April = ElementValue
										Case "Klima_SO_90_Mai"
											.SO.Solar_90.Mai = ElementValue
										Case "Klima_SO_90_Jun"
											.SO.Solar_90.Juni = ElementValue
										Case "Klima_SO_90_Jul"
											.SO.Solar_90.Juli = ElementValue
										Case "Klima_SO_90_Aug"
											.SO.Solar_90.August = ElementValue
										Case "Klima_SO_90_Sep"
											.SO.Solar_90.September = ElementValue
										Case "Klima_SO_90_Okt"
											.SO.Solar_90.Oktober = ElementValue
										Case "Klima_SO_90_Nov"
											.SO.Solar_90.November = ElementValue
										Case "Klima_SO_90_Dez"
											.SO.Solar_90.Dezember = ElementValue
										Case "Klima_SO_90_Jahr"
											.SO.Solar_90.Jahr = ElementValue

										' The SW block has 52 cases like the others and ends with
										' Klima_SW_90_Jahr.
										Case "Klima_SW_30_Jan"
											.SW.Solar_30.Januar = ElementValue
										Case "Klima_SW_30_Feb"
											.SW.Solar_30.Februar = ElementValue
										Case "Klima_SW_30_Mrz"
											.SW.Solar_30.Maerz = ElementValue
										Case "Klima_SW_30_Apr"
											.SW.Solar_30.April = ElementValue
										Case "Klima_SW_30_Mai"
											.SW.Solar_30.Mai = ElementValue
										Case "Klima_SW_30_Jun"
											.SW.Solar_30.Juni = ElementValue
										Case "Klima_SW_30_Jul"
											.SW.Solar_30.Juli = ElementValue
										Case "Klima_SW_30_Aug"
											.SW.Solar_30.August = ElementValue
										Case "Klima_SW_30_Sep"
											.SW.Solar_30.September = ElementValue
										Case "Klima_SW_30_Okt"
											.SW.Solar_30.Oktober = ElementValue
										Case "Klima_SW_30_Nov"
											.SW.Solar_30.November = ElementValue
										Case "Klima_SW_30_Dez"
											.SW.Solar_30.Dezember = ElementValue
										Case "Klima_SW_30_Jahr"
											.SW.Solar_30.Jahr = ElementValue

										Case "Klima_SW_45_Jan"
											.SW.Solar_45.Januar = ElementValue
										Case "Klima_SW_45_Feb"
											.SW.Solar_45.Februar = ElementValue
										Case "Klima_SW_45_Mrz"
											.SW.Solar_45.Maerz = ElementValue
										Case "Klima_SW_45_Apr"
											.SW.Solar_45.April = ElementValue
										Case "Klima_SW_45_Mai"
											.SW.Solar_45.Mai = ElementValue
										Case "Klima_SW_45_Jun"
											.SW.Solar_45.Juni = ElementValue
										Case "Klima_SW_45_Jul"
											.SW.Solar_45.Juli = ElementValue
										Case "Klima_SW_45_Aug"
											.SW.Solar_45.August = ElementValue
										Case "Klima_SW_45_Sep"
											.SW.Solar_45.September = ElementValue
										Case "Klima_SW_45_Okt"
											.SW.Solar_45.Oktober = ElementValue
										Case "Klima_SW_45_Nov"
											.SW.Solar_45.November = ElementValue
										Case "Klima_SW_45_Dez"
											.SW.Solar_45.Dezember = ElementValue
										Case "Klima_SW_45_Jahr"
											.SW.Solar_45.Jahr = ElementValue

										Case "Klima_SW_60_Jan"
											.SW.Solar_60.Januar = ElementValue
										Case "Klima_SW_60_Feb"
											.SW.Solar_60.Februar = ElementValue
										Case "Klima_SW_60_Mrz"
											.SW.Solar_60.Maerz = ElementValue
										Case "Klima_SW_60_Apr"
											.SW.Solar_60.April = ElementValue
										Case "Klima_SW_60_Mai"
											.SW.Solar_60.Mai = ElementValue
										Case "Klima_SW_60_Jun"
											.SW.Solar_60.Juni = ElementValue
										Case "Klima_SW_60_Jul"
											.SW.Solar_60.Juli = ElementValue
										Case "Klima_SW_60_Aug"
											.SW.Solar_60.August = ElementValue
										Case "Klima_SW_60_Sep"
											.SW.Solar_60.September = ElementValue
										Case "Klima_SW_60_Okt"
											.SW.Solar_60.Oktober = ElementValue
										Case "Klima_SW_60_Nov"
											.SW.Solar_60.November = ElementValue
										Case "Klima_SW_60_Dez"
											.SW.Solar_60.Dezember = ElementValue
										Case "Klima_SW_60_Jahr"
											.SW.Solar_60.Jahr = ElementValue

										Case "Klima_SW_90_Jan"
											.SW.Solar_90.Januar = ElementValue
										Case "Klima_SW_90_Feb"
											.SW.Solar_90.Februar = ElementValue
										Case "Klima_SW_90_Mrz"
											.SW.Solar_90.Maerz = ElementValue
										Case "Klima_SW_90_Apr"
											.SW.Solar_90.April = ElementValue
										Case "Klima_SW_90_Mai"
											.SW.Solar_90.Mai = ElementValue
										Case "Klima_SW_90_Jun"
											.SW.Solar_90.Juni = ElementValue
										Case "Klima_SW_90_Jul"
											.SW.Solar_90.Juli = ElementValue
										Case "Klima_SW_90_Aug"
											.SW.Solar_90.August = ElementValue
										Case "Klima_SW_90_Sep"
											.SW.Solar_90.September = ElementValue
										Case "Klima_SW_90_Okt"
											.SW.Solar_90.Oktober = ElementValue
										Case "Klima_SW_90_Nov"
											.SW.Solar_90.November = ElementValue
										Case "Klima_SW_90_Dez"
											.SW.Solar_90.Dezember = ElementValue
										Case "Klima_SW_90_Jahr"
											.SW.Solar_90.Jahr = ElementValue

										' The O block uses a one-letter orientation part.
										' Whole-string matching keeps Klima_O_30_Jan apart from
										' Klima_SO_30_Jan and Klima_NO_30_Jan.
										Case "Klima_O_30_Jan"
											.O.Solar_30.Januar = ElementValue
										Case "Klima_O_30_Feb"
											.O.Solar_30.Februar = ElementValue
										Case "Klima_O_30_Mrz"
											.O.Solar_30.Maerz = ElementValue
										Case "Klima_O_30_Apr"
											.O.Solar_30.April = ElementValue
										Case "Klima_O_30_Mai"
											.O.Solar_30.Mai = ElementValue
										Case "Klima_O_30_Jun"
											.O.Solar_30.Juni = ElementValue
										Case "Klima_O_30_Jul"
											.O.Solar_30.Juli = ElementValue
										Case "Klima_O_30_Aug"
											.O.Solar_30.August = ElementValue
										Case "Klima_O_30_Sep"
											.O.Solar_30.September = ElementValue
										Case "Klima_O_30_Okt"
											.O.Solar_30.Oktober = ElementValue
										Case "Klima_O_30_Nov"
											.O.Solar_30.November = ElementValue
										Case "Klima_O_30_Dez"
											.O.Solar_30.Dezember = ElementValue
										Case "Klima_O_30_Jahr"
											.O.Solar_30.Jahr = ElementValue

										Case "Klima_O_45_Jan"
											.O.Solar_45.Januar = ElementValue
										Case "Klima_O_45_Feb"
											.O.Solar_45.Februar = ElementValue
										Case "Klima_O_45_Mrz"
											.O.Solar_45.Maerz = ElementValue
										Case "Klima_O_45_Apr"
											.O.Solar_45.April = ElementValue
										Case "Klima_O_45_Mai"
											.O.Solar_45.Mai = ElementValue
										Case "Klima_O_45_Jun"
											.O.Solar_45.Juni = ElementValue
										Case "Klima_O_45_Jul"
											.O.Solar_45.Juli = ElementValue
										Case "Klima_O_45_Aug"
											.O.Solar_45.August = ElementValue
										Case "Klima_O_45_Sep"
											.O.Solar_45.September = ElementValue
										Case "Klima_O_45_Okt"
											.O.Solar_45.Oktober = ElementValue
										Case "Klima_O_45_Nov"
											.O.Solar_45.November = ElementValue
										Case "Klima_O_45_Dez"
											.O.Solar_45.Dezember = ElementValue
										Case "Klima_O_45_Jahr"
											.O.Solar_45.Jahr = ElementValue

										Case "Klima_O_60_Jan"
											.O.Solar_60.Januar = ElementValue
										Case "Klima_O_60_Feb"
											.O.Solar_60.Februar = ElementValue
										Case "Klima_O_60_Mrz"
											.O.Solar_60.Maerz = ElementValue
										Case "Klima_O_60_Apr"
											.O.Solar_60.April = ElementValue
										Case "Klima_O_60_Mai"
											.O.Solar_60.Mai = ElementValue
										Case "Klima_O_60_Jun"
											.O.Solar_60.Juni = ElementValue
										Case "Klima_O_60_Jul"
											.O.Solar_60.Juli = ElementValue
										Case "Klima_O_60_Aug"
											.O.Solar_60.August = ElementValue
										Case "Klima_O_60_Sep"
											.O.Solar_60.September = ElementValue
										Case "Klima_O_60_Okt"
											.O.Solar_60.Oktober = ElementValue
										Case "Klima_O_60_Nov"
											.O.Solar_60.November = ElementValue
										Case "Klima_O_60_Dez"
											.O.Solar_60.Dezember = ElementValue
										Case "Klima_O_60_Jahr"
											.O.Solar_60.Jahr = ElementValue

										' Tilt 90 of O has its own member .O.Solar_90, separate
										' from the horizontal values held once in .Solar_0.
										Case "Klima_O_90_Jan"
											.O.Solar_90.Januar = ElementValue
										Case "Klima_O_90_Feb"
											.O.Solar_90.Februar = ElementValue
										Case "Klima_O_90_Mrz"
											.O.Solar_90.Maerz = ElementValue
										Case "Klima_O_90_Apr"
											.O.Solar_90.April = ElementValue
										Case "Klima_O_90_Mai"
											.O.Solar_90.Mai = ElementValue
										Case "Klima_O_90_Jun"
											.O.Solar_90.Juni = ElementValue
										Case "Klima_O_90_Jul"
											.O.Solar_90.Juli = ElementValue
										Case "Klima_O_90_Aug"
											.O.Solar_90.August = ElementValue
										Case "Klima_O_90_Sep"
											.O.Solar_90.September = ElementValue
										Case "Klima_O_90_Okt"
											.O.Solar_90.Oktober = ElementValue
										Case "Klima_O_90_Nov"
											.O.Solar_90.November = ElementValue
										Case "Klima_O_90_Dez"
											.O.Solar_90.Dezember = ElementValue
										Case "Klima_O_90_Jahr"
											.O.Solar_90.Jahr = ElementValue

										' W is the one-letter counterpart of SW and NW. Matching
										' is again by the whole tag, so Klima_W_45_Jan never
										' reaches the SW or NW cases.
										Case "Klima_W_30_Jan"
											.W.Solar_30.Januar = ElementValue
										Case "Klima_W_30_Feb"
											.W.Solar_30.Februar = ElementValue
										Case "Klima_W_30_Mrz"
											.W.Solar_30.Maerz = ElementValue
										Case "Klima_W_30_Apr"
											.W.Solar_30.April = ElementValue
										Case "Klima_W_30_Mai"
											.W.Solar_30.Mai = ElementValue
										Case "Klima_W_30_Jun"
											.W.Solar_30.Juni = ElementValue
										Case "Klima_W_30_Jul"
											.W.Solar_30.Juli = ElementValue
										Case "Klima_W_30_Aug"
											.W.Solar_30.August = ElementValue
										Case "Klima_W_30_Sep"
											.W.Solar_30.September = ElementValue
										Case "Klima_W_30_Okt"
											.W.Solar_30.Oktober = ElementValue
										Case "Klima_W_30_Nov"
											.W.Solar_30.November = ElementValue
										Case "Klima_W_30_Dez"
											.W.Solar_30.Dezember = ElementValue
										Case "Klima_W_30_Jahr"
											.W.Solar_30.Jahr = ElementValue

										Case "Klima_W_45_Jan"
											.W.Solar_45.Januar = ElementValue
										Case "Klima_W_45_Feb"
											.W.Solar_45.Februar = ElementValue
										Case "Klima_W_45_Mrz"
											.W.Solar_45.Maerz = ElementValue
										Case "Klima_W_45_Apr"
											.W.Solar_45.April = ElementValue
										Case "Klima_W_45_Mai"
											.W.Solar_45.Mai = ElementValue
										Case "Klima_W_45_Jun"
											.W.Solar_45.Juni = ElementValue
										Case "Klima_W_45_Jul"
											.W.Solar_45.Juli = ElementValue
										Case "Klima_W_45_Aug"
											.W.Solar_45.August = ElementValue
										Case "Klima_W_45_Sep"
											.W.Solar_45.September = ElementValue
										Case "Klima_W_45_Okt"
											.W.Solar_45.Oktober = ElementValue
										Case "Klima_W_45_Nov"
											.W.Solar_45.November = ElementValue
										Case "Klima_W_45_Dez"
											.W.Solar_45.Dezember = ElementValue
										Case "Klima_W_45_Jahr"
											.W.Solar_45.Jahr = ElementValue

										Case "Klima_W_60_Jan"
											.W.Solar_60.Januar = ElementValue
										Case "Klima_W_60_Feb"
											.W.Solar_60.Februar = ElementValue
										Case "Klima_W_60_Mrz"
											.W.Solar_60.Maerz = ElementValue
										Case "Klima_W_60_Apr"
											.W.Solar_60.April = ElementValue
										Case "Klima_W_60_Mai"
											.W.Solar_60.Mai = ElementValue
										Case "Klima_W_60_Jun"
											.W.Solar_60.Juni = ElementValue
										Case "Klima_W_60_Jul"
											.W.Solar_60.Juli = ElementValue
										Case "Klima_W_60_Aug"
											.W.Solar_60.August = ElementValue
										Case "Klima_W_60_Sep"
											.W.Solar_60.September = ElementValue
										Case "Klima_W_60_Okt"
											.W.Solar_60.Oktober = ElementValue
										Case "Klima_W_60_Nov"
											.W.Solar_60.November = ElementValue
										Case "Klima_W_60_Dez"
											.W.Solar_60.Dezember = ElementValue
										Case "Klima_W_60_Jahr"
											.W.Solar_60.Jahr = ElementValue

										' W at tilt 90 is the last W group. Like every group it is
										' listed from Jan to Dez and then Jahr, though file order
										' has no effect on the result.
										Case "Klima_W_90_Jan"
											.W.Solar_90.Januar = ElementValue
										Case "Klima_W_90_Feb"
											.W.Solar_90.Februar = ElementValue
										Case "Klima_W_90_Mrz"
											.W.Solar_90.Maerz = ElementValue
										Case "Klima_W_90_Apr"
											.W.Solar_90.April = ElementValue
										Case "Klima_W_90_Mai"
											.W.Solar_90.Mai = ElementValue
										Case "Klima_W_90_Jun"
											.W.Solar_90.Juni = ElementValue
										Case "Klima_W_90_Jul"
											.W.Solar_90.Juli = ElementValue
										Case "Klima_W_90_Aug"
											.W.Solar_90.August = ElementValue
										Case "Klima_W_90_Sep"
											.W.Solar_90.September = ElementValue
										Case "Klima_W_90_Okt"
											.W.Solar_90.Oktober = ElementValue
										Case "Klima_W_90_Nov"
											.W.Solar_90.November = ElementValue
										Case "Klima_W_90_Dez"
											.W.Solar_90.Dezember = ElementValue
										Case "Klima_W_90_Jahr"
											.W.Solar_90.Jahr = ElementValue

										' In the NW block the four tilts go to .NW.Solar_30,
										' .Solar_45, .Solar_60 and .Solar_90, thirteen values
										' each.
										Case "Klima_NW_30_Jan"
											.NW.Solar_30.Januar = ElementValue
										Case "Klima_NW_30_Feb"
											.NW.Solar_30.Februar = ElementValue
										Case "Klima_NW_30_Mrz"
											.NW.Solar_30.Maerz = ElementValue
										Case "Klima_NW_30_Apr"
											.NW.Solar_30.April = ElementValue
										Case "Klima_NW_30_Mai"
											.NW.Solar_30.Mai = ElementValue
										Case "Klima_NW_30_Jun"
											.NW.Solar_30.Juni = ElementValue
										Case "Klima_NW_30_Jul"
											.NW.Solar_30.Juli = ElementValue
										Case "Klima_NW_30_Aug"
											.NW.Solar_30.August = ElementValue
										Case "Klima_NW_30_Sep"
											.NW.Solar_30.September = ElementValue
										Case "Klima_NW_30_Okt"
											.NW.Solar_30.Oktober = ElementValue
										Case "Klima_NW_30_Nov"
											.NW.Solar_30.November = ElementValue
										Case "Klima_NW_30_Dez"
											.NW.Solar_30.Dezember = ElementValue
										Case "Klima_NW_30_Jahr"
											.NW.Solar_30.Jahr = ElementValue

										Case "Klima_NW_45_Jan"
											.NW.Solar_45.Januar = ElementValue
										Case "Klima_NW_45_Feb"
											.NW.Solar_45.Februar = ElementValue
										Case "Klima_NW_45_Mrz"
											.NW.Solar_45.Maerz = ElementValue
										Case "Klima_NW_45_Apr"
											.NW.Solar_45.April = ElementValue
										Case "Klima_NW_45_Mai"
											.NW.Solar_45.Mai = ElementValue
										Case "Klima_NW_45_Jun"
											.NW.Solar_45.Juni = ElementValue
										Case "Klima_NW_45_Jul"
											.NW.Solar_45.Juli = ElementValue
										Case "Klima_NW_45_Aug"
											.NW.Solar_45.August = ElementValue
										Case "Klima_NW_45_Sep"
											.NW.Solar_45.September = ElementValue
										Case "Klima_NW_45_Okt"
											.NW.Solar_45.Oktober = ElementValue
										Case "Klima_NW_45_Nov"
											.NW.Solar_45.November = ElementValue
										Case "Klima_NW_45_Dez"
											.NW.Solar_45.Dezember = ElementValue
										Case "Klima_NW_45_Jahr"
											.NW.Solar_45.Jahr = ElementValue

										Case "Klima_NW_60_Jan"
											.NW.Solar_60.Januar = ElementValue
										Case "Klima_NW_60_Feb"
											.NW.Solar_60.Februar = ElementValue
										Case "Klima_NW_60_Mrz"
											.NW.Solar_60.Maerz = ElementValue
										Case "Klima_NW_60_Apr"
											.NW.Solar_60.April = ElementValue
										Case "Klima_NW_60_Mai"
											.NW.Solar_60.Mai = ElementValue
										Case "Klima_NW_60_Jun"
											.NW.Solar_60.Juni = ElementValue
										Case "Klima_NW_60_Jul"
											.NW.Solar_60.Juli = ElementValue
										Case "Klima_NW_60_Aug"
											.NW.Solar_60.August = ElementValue
										Case "Klima_NW_60_Sep"
											.NW.Solar_60.September = ElementValue
										Case "Klima_NW_60_Okt"
											.NW.Solar_60.Oktober = ElementValue
										Case "Klima_NW_60_Nov"
											.NW.Solar_60.November = ElementValue
										Case "Klima_NW_60_Dez"
											.NW.Solar_60.Dezember = ElementValue
										Case "Klima_NW_60_Jahr"
											.NW.Solar_60.Jahr = ElementValue

										Case "Klima_NW_90_Jan"
											.NW.Solar_90.Januar = ElementValue
										Case "Klima_NW_90_Feb"
											.NW.Solar_90.Februar = ElementValue
										Case "Klima_NW_90_Mrz"
											.NW.Solar_90.Maerz = ElementValue
										Case "Klima_NW_90_Apr"
											.NW.Solar_90.April = ElementValue
										Case "Klima_NW_90_Mai"
											.NW.Solar_90.Mai = ElementValue
										Case "Klima_NW_90_Jun"
											.NW.Solar_90.Juni = ElementValue
										Case "Klima_NW_90_Jul"
											.NW.Solar_90.Juli = ElementValue
										Case "Klima_NW_90_Aug"
											.NW.Solar_90.August = ElementValue
										Case "Klima_NW_90_Sep"
											.NW.Solar_90.September = ElementValue
										Case "Klima_NW_90_Okt"
											.NW.Solar_90.Oktober = ElementValue
										Case "Klima_NW_90_Nov"
											.NW.Solar_90.November = ElementValue
										Case "Klima_NW_90_Dez"
											.NW.Solar_90.Dezember = ElementValue
										Case "Klima_NW_90_Jahr"
											.NW.Solar_90.Jahr = ElementValue

										' In the NO block, as in every Klimazone tag, the value is
										' handed over as text. If the member is numeric, text it
										' cannot convert throws, and the load ends in the Catch.
										Case "Klima_NO_30_Jan"
											.NO.Solar_30.Januar = ElementValue
										Case "Klima_NO_30_Feb"
											.NO.Solar_30.Februar = ElementValue
										Case "Klima_NO_30_Mrz"
											.NO.Solar_30.Maerz = ElementValue
										Case "Klima_NO_30_Apr"
											.NO.Solar_30.April = ElementValue
										Case "Klima_NO_30_Mai"
											.NO.Solar_30.Mai = ElementValue
										Case "Klima_NO_30_Jun"
											.NO.Solar_30.Juni = ElementValue
										Case "Klima_NO_30_Jul"
											.NO.Solar_30.Juli = ElementValue
										Case "Klima_NO_30_Aug"
											.NO.Solar_30.August = ElementValue
										Case "Klima_NO_30_Sep"
											.NO.Solar_30.September = ElementValue
										Case "Klima_NO_30_Okt"
											.NO.Solar_30.Oktober = ElementValue
										Case "Klima_NO_30_Nov"
											.NO.Solar_30.November = ElementValue
										Case "Klima_NO_30_Dez"
											.NO.Solar_30.Dezember = ElementValue
										Case "Klima_NO_30_Jahr"
											.NO.Solar_30.Jahr = ElementValue

										Case "Klima_NO_45_Jan"
											.NO.Solar_45.Januar = ElementValue
										Case "Klima_NO_45_Feb"
											.NO.Solar_45.Februar = ElementValue
										Case "Klima_NO_45_Mrz"
											.NO.Solar_45.Maerz = ElementValue
										Case "Klima_NO_45_Apr"
											.NO.Solar_45.April = ElementValue
										Case "Klima_NO_45_Mai"
											.NO.Solar_45.Mai = ElementValue
										Case "Klima_NO_45_Jun"
											.NO.Solar_45.Juni = ElementValue
										Case "Klima_NO_45_Jul"
											.NO.Solar_45.Juli = ElementValue
										Case "Klima_NO_45_Aug"
											.NO.Solar_45.August = ElementValue
										Case "Klima_NO_45_Sep"
											.NO.Solar_45.September = ElementValue
										Case "Klima_NO_45_Okt"
											.NO.Solar_45.Oktober = ElementValue
										Case "Klima_NO_45_Nov"
											.NO.Solar_45.November = ElementValue
										Case "Klima_NO_45_Dez"
											.NO.Solar_45.Dezember = ElementValue
										Case "Klima_NO_45_Jahr"
											.NO.Solar_45.Jahr = ElementValue

										Case "Klima_NO_60_Jan"
											.NO.Solar_60.Januar = ElementValue
										Case "Klima_NO_60_Feb"
											.NO.Solar_60.Februar = ElementValue
										Case "Klima_NO_60_Mrz"
											.NO.Solar_60.Maerz = ElementValue
										Case "Klima_NO_60_Apr"
											.NO.Solar_60.April = ElementValue
										Case "Klima_NO_60_Mai"
											.NO.Solar_60.Mai = ElementValue
										Case "Klima_NO_60_Jun"
											.NO.Solar_60.Juni = ElementValue
										Case "Klima_NO_60_Jul"
											.NO.Solar_60.Juli = ElementValue
										Case "Klima_NO_60_Aug"
											.NO.Solar_60.August = ElementValue
										Case "Klima_NO_60_Sep"
											.NO.Solar_60.September = ElementValue
										Case "Klima_NO_60_Okt"
											.NO.Solar_60.Oktober = ElementValue
										Case "Klima_NO_60_Nov"
											.NO.Solar_60.November = ElementValue
										Case "Klima_NO_60_Dez"
											.NO.Solar_60.Dezember = ElementValue
										Case "Klima_NO_60_Jahr"
											.NO.Solar_60.Jahr = ElementValue

										' NO at tilt 90 closes the NO block, the 52nd case counted
										' from Klima_NO_30_Jan.
										Case "Klima_NO_90_Jan"
											.NO.Solar_90.Januar = ElementValue
										Case "Klima_NO_90_Feb"
											.NO.Solar_90.Februar = ElementValue
										Case "Klima_NO_90_Mrz"
											.NO.Solar_90.Maerz = ElementValue
										Case "Klima_NO_90_Apr"
											.NO.Solar_90.April = ElementValue
										Case "Klima_NO_90_Mai"
											.NO.Solar_90.Mai = ElementValue
										Case "Klima_NO_90_Jun"
											.NO.Solar_90.Juni = ElementValue
										Case "Klima_NO_90_Jul"
											.NO.Solar_90.Juli = ElementValue
										Case "Klima_NO_90_Aug"
											.NO.Solar_90.August = ElementValue
										Case "Klima_NO_90_Sep"
											.NO.Solar_90.September = ElementValue
										Case "Klima_NO_90_Okt"
											.NO.Solar_90.Oktober = ElementValue
										Case "Klima_NO_90_Nov"
											.NO.Solar_90.November = ElementValue
										Case "Klima_NO_90_Dez"
											.NO.Solar_90.Dezember = ElementValue
										Case "Klima_NO_90_Jahr"
											.NO.Solar_90.Jahr = ElementValue

										' N is the last of the eight orientation blocks.
										Case "Klima_N_30_Jan"
											.N.Solar_30.Januar = ElementValue
										Case "Klima_N_30_Feb"
											.N.Solar_30.Februar = ElementValue
										Case "Klima_N_30_Mrz"
											.N.Solar_30.Maerz = ElementValue
										Case "Klima_N_30_Apr"
											.N.Solar_30.April = ElementValue
										Case "Klima_N_30_Mai"
											.N.Solar_30.Mai = ElementValue
										Case "Klima_N_30_Jun"
											.N.Solar_30.Juni = ElementValue
										Case "Klima_N_30_Jul"
											.N.Solar_30.Juli = ElementValue
										Case "Klima_N_30_Aug"
											.N.Solar_30.August = ElementValue
										Case "Klima_N_30_Sep"
											.N.Solar_30.September = ElementValue
										Case "Klima_N_30_Okt"
											.N.Solar_30.Oktober = ElementValue
										Case "Klima_N_30_Nov"
											.N.Solar_30.November = ElementValue
										Case "Klima_N_30_Dez"
											.N.Solar_30.Dezember = ElementValue
										Case "Klima_N_30_Jahr"
											.N.Solar_30.Jahr = ElementValue

										Case "Klima_N_45_Jan"
											.N.Solar_45.Januar = ElementValue
										Case "Klima_N_45_Feb"
											.N.Solar_45.Februar = ElementValue
										Case "Klima_N_45_Mrz"
											.N.Solar_45.Maerz = ElementValue
										Case "Klima_N_45_Apr"
											.N.Solar_45.April = ElementValue
										Case "Klima_N_45_Mai"
											.N.Solar_45.Mai = ElementValue
										Case "Klima_N_45_Jun"
											.N.Solar_45.Juni = ElementValue
										Case "Klima_N_45_Jul"
											.N.Solar_45.Juli = ElementValue
										Case "Klima_N_45_Aug"
											.N.Solar_45.August = ElementValue
										Case "Klima_N_45_Sep"
											.N.Solar_45.September = ElementValue
										Case "Klima_N_45_Okt"
											.N.Solar_45.Oktober = ElementValue
										Case "Klima_N_45_Nov"
											.N.Solar_45.November = ElementValue
										Case "Klima_N_45_Dez"
											.N.Solar_45.Dezember = ElementValue
										Case "Klima_N_45_Jahr"
											.N.Solar_45.Jahr = ElementValue

										Case "Klima_N_60_Jan"
											.N.Solar_60.Januar = ElementValue
										Case "Klima_N_60_Feb"
											.N.Solar_60.Februar = ElementValue
										Case "Klima_N_60_Mrz"
											.N.Solar_60.Maerz = ElementValue
										Case "Klima_N_60_Apr"
											.N.Solar_60.April = ElementValue
										Case "Klima_N_60_Mai"
											.N.Solar_60.Mai = ElementValue
										Case "Klima_N_60_Jun"
											.N.Solar_60.Juni = ElementValue
										Case "Klima_N_60_Jul"
											.N.Solar_60.Juli = ElementValue
										Case "Klima_N_60_Aug"
											.N.Solar_60.August = ElementValue
										Case "Klima_N_60_Sep"
											.N.Solar_60.September = ElementValue
										Case "Klima_N_60_Okt"
											.N.Solar_60.Oktober = ElementValue
										Case "Klima_N_60_Nov"
											.N.Solar_60.November = ElementValue
										Case "Klima_N_60_Dez"
											.N.Solar_60.Dezember = ElementValue
										Case "Klima_N_60_Jahr"
											.N.Solar_60.Jahr = ElementValue

										' N at tilt 90 is the last group of the whole list, and
										' its Jahr tag is the final Case label.
										Case "Klima_N_90_Jan"
											.N.Solar_90.Januar = ElementValue
										Case "Klima_N_90_Feb"
											.N.Solar_90.Februar = ElementValue
										Case "Klima_N_90_Mrz"
											.N.Solar_90.Maerz = ElementValue
										Case "Klima_N_90_Apr"
											.N.Solar_90.April = ElementValue
										Case "Klima_N_90_Mai"
											.N.Solar_90.Mai = ElementValue
										Case "Klima_N_90_Jun"
											.N.Solar_90.Juni = ElementValue
										Case "Klima_N_90_Jul"
											.N.Solar_90.Juli = ElementValue
										Case "Klima_N_90_Aug"
											.N.Solar_90.August = ElementValue
										Case "Klima_N_90_Sep"
											.N.Solar_90.September = ElementValue
										Case "Klima_N_90_Okt"
											.N.Solar_90.Oktober = ElementValue
										Case "Klima_N_90_Nov"
											.N.Solar_90.November = ElementValue
										Case "Klima_N_90_Dez"
											.N.Solar_90.Dezember = ElementValue
										Case "Klima_N_90_Jahr"
											' Adding a new orientation or tilt needs its 13 cases
											' here and a matching member on the Klimazone
											' structure. Without the Case, its tags are read from
											' the file but never stored.
											.N.Solar_90.Jahr = ElementValue
									End Select
								End With
							End If

					End Select

				End While

				' After an exception the Catch closes the reader instead.
				.Close()


			End With
		Catch ex As Exception
			' The reader is closed here as well, so the file is released after a failure. The
			' Nothing check covers the case where creating the reader threw.
			If XmlRw_File IsNot Nothing Then XmlRw_File.Close()

			' Every exception lands here, not only a missing file. Malformed XML and failed value
			' conversions show this same text, and the exception details are dropped. The message
			' always names Klima.xml, whatever path Datei holds. Fields assigned before the
			' failure keep their new values.
			MsgBox("Datei Klima.xml nicht gefunden.")
		End Try
	End Sub

End Module
