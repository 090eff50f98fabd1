' Lets the user build an ordered list of ribbon tools from a catalogue and turns that list into
' Office ribbon XML (customUI) text for the form that opened it. Load binds the catalogue to
' ListBox1, and the combo box narrows it by category. The add, remove and up/down buttons keep
' ListBox2 (labels) and ListBox3 (tool numbers) index-aligned. Fermer then walks ListBox3 in order
' and asks Creer_Outil for each number's fragment. It gathers them in the outil builder and
' appends the result to AjouterGroupe or AjouterOnglet. Creer_Outil reads the shared table and
' advances the shared nbBouton counter once per call.
Imports System.Text

''' <summary>
''' ListBox2 holds labels and ListBox3 holds tool numbers, and the two must stay index-aligned.
''' Every method here that adds, removes or moves an entry touches both at the same index.
''' Fermer_Click relies on ListBox3's order alone to decide the order of the generated markup.
''' </summary>
Public Class AjouterOutils
    ''' <summary>
    ''' Accumulates the XML of every chosen tool during Fermer_Click. It is created in the Load
    ''' handler, so Fermer_Click needs Load to have run first or Append would be called on Nothing.
    ''' Inside ButSelection_Click a local of the same name hides this field.
    ''' </summary>
    Dim outil As StringBuilder
    ''' <summary>
    ''' Looks up the catalogue row whose num equals id and returns its ribbon XML fragment, choosing
    ''' the template by the row's column 1 type. Columns 2 to 7 matter only for types 0, 1 and 11 to
    ''' 15; the other types emit fixed markup. Most generated ids get nbBouton appended. The counter
    ''' is incremented after every call, even when the type matches no branch and the result is the
    ''' empty string, so the same template built in two calls yields different ids.
    ''' </summary>
    Private Function Creer_Outil(id As Integer) As String
        Dim texte_Outil As String = ""

        ' Builds a DataTable filter expression from the number; id = 12 gives "num = 12". Select
        ' returns every matching row as an array.
        Dim str As String = "num = " & id.ToString
        Dim select_Creation() As DataRow = table.Select(str)

        ' Only the first matching row is used. If no row has this num the array is empty and
        ' indexing (0) throws, so every id passed in must exist in table. typeId is inferred as
        ' Object because DataRow items are Object, so the comparisons below are late-bound.
        Dim typeId = select_Creation(0)(1)
        ' Type 0 is a button described entirely by the row; whether column 7 has text decides
        ' which of two id schemes is used.
        If typeId = 0 Then

                ' With extra text in column 7, column 2 becomes the button id verbatim, with no
                ' counter suffix, so its uniqueness depends on the row data alone.
                If (Len(select_Creation(0)(7)) > 0) Then
                    ' Column 4 is written raw and followed by column 5 in quotes, so column 4 must
                    ' carry its own attribute name and equals sign. For example, column 4 = image=
                    ' and column 5 = pic gives image="pic". Column 6 is the onAction callback
                    ' name. The tag is left open so that column 7 and the closing " />" can be
                    ' appended below.
                    texte_Outil = "<button id=""" & select_Creation(0)(2) & """ label =""" & select_Creation(0)(3) & """ " & select_Creation(0)(4) & """" & select_Creation(0)(5) & """ size = ""large"" onAction=""" & select_Creation(0)(6) & """ "
                Else
                    ' Without column 7 the id is generated as Bouton plus the counter, for example
                    ' Bouton4 when nbBouton is 4. Column 2 is dropped when empty and otherwise
                    ' carried as the tag attribute.
                    If (select_Creation(0)(2) = "") Then
                        texte_Outil = "<button id=""" & "Bouton" & nbBouton & """ label =""" & select_Creation(0)(3) & """ " & select_Creation(0)(4) & """" & select_Creation(0)(5) & """ size = ""large"" onAction=""" & select_Creation(0)(6) & """ " & ""
                    Else
                        ' Same markup as the branch above but with column 2 as tag, so one
                        ' callback can tell such buttons apart by tag while their ids stay
                        ' generated.
                        texte_Outil = "<button id=""" & "Bouton" & nbBouton & """ tag=""" & select_Creation(0)(2) & """ label =""" & select_Creation(0)(3) & """ " & select_Creation(0)(4) & """" & select_Creation(0)(5) & """ size = ""large"" onAction=""" & select_Creation(0)(6) & """ " & ""
                    End If

                End If
                ' Column 7 is appended raw inside the still-open button tag, so it must be
                ' well-formed attribute text.
                If (Len(select_Creation(0)(7)) > 0) Then
                    texte_Outil = texte_Outil & select_Creation(0)(7)
                End If
                ' Closes the self-closing button element on each of the three type 0 paths.
                texte_Outil = texte_Outil & " />"

        ElseIf typeId = 1 Then
            ' Type 1 reuses a built-in Office control named by idMso in column 2, with the label
            ' from column 3. No generated id is added because idMso refers to an existing control.
            texte_Outil = "<button idMso=""" & select_Creation(0)(2) & """ label =""" & select_Creation(0)(3) & """/> "


        ElseIf typeId = 2 Then
            ' Types 2 to 10 emit fixed markup whose only variable part, where present, is the
            ' nbBouton suffix on each custom id. Type 2 is a page-break menu: a built-in
            ' page-break button, a titled separator and a custom section-break button calling
            ' SectionSautPage.
            texte_Outil = "<menu id=""saut" & nbBouton & """ imageMso=""PageBreakInsertOrRemove"" size=""large"" label=""saut"">"
            texte_Outil = texte_Outil & "<button idMso=""PageBreakInsertWord""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurSautPage" & nbBouton & """ title=""Section"" />"
            texte_Outil = texte_Outil & "<button id=""sautSection" & nbBouton & """ label=""Page suivante"" image=""SautSectionPage"" onAction=""SectionSautPage""/> "
            texte_Outil = texte_Outil & "</menu>"

        ElseIf typeId = 3 Then
            ' Type 3 emits three boxes side by side, each opening with a built-in color gallery
            ' followed by five colored buttons that all call crayon. The tag (CJaune, CBleu and so
            ' on) is what distinguishes them in that callback, since their ids carry the counter.
            texte_Outil = "<box id = ""boxCrayon1" & nbBouton & """ > <gallery idMso=""TextHighlightColorPicker"" showLabel=""false""/>"
            texte_Outil = texte_Outil & "<button id = ""CJaune" & nbBouton & """ tag=""CJaune"" image=""CJ1"" onAction=""crayon"" />"
            texte_Outil = texte_Outil & "<button id = ""CBleu" & nbBouton & """ tag=""CBleu"" image=""CB1"" onAction=""crayon"" />"
            texte_Outil = texte_Outil & "<button id = ""CRouge" & nbBouton & """ tag=""CRouge"" image=""CR1"" onAction=""crayon"" />"
            texte_Outil = texte_Outil & "<button id = ""CVert" & nbBouton & """ tag=""CVert"" image=""CV1"" onAction=""crayon"" />"
            texte_Outil = texte_Outil & "<button id = ""CNoir" & nbBouton & """ tag=""CNoir"" image=""CN1"" onAction=""crayon"" />"
            ' The checkbox's enabled and pressed states come from the getEnabled and getPressed
            ' callbacks at run time, not from fixed attributes.
            texte_Outil = texte_Outil & "<checkBox id = ""CFond" & nbBouton & """ label=""Fond"" getEnabled = ""CFondEnabled"" getPressed=""CFondPressed"" onAction=""CFondOnAction"" />"
            texte_Outil = texte_Outil & "</box>"
            ' The second box repeats the pattern for underline colors, with S-prefixed tags and
            ' the SMot checkbox callbacks.
            texte_Outil = texte_Outil & "<box id = ""boxCrayon2" & nbBouton & """ >"
            texte_Outil = texte_Outil & "<gallery idMso=""UnderlineGallery"" showLabel=""false""/>"
            texte_Outil = texte_Outil & "<button id = ""SJaune" & nbBouton & """ tag=""SJaune"" image=""SJ1"" onAction=""crayon"" />"
            texte_Outil = texte_Outil & "<button id = ""SBleu" & nbBouton & """ tag=""SBleu"" image=""SB1"" onAction=""crayon"" />"
            texte_Outil = texte_Outil & "<button id = ""SRouge" & nbBouton & """ tag=""SRouge"" image=""SR1"" onAction=""crayon"" />"
            texte_Outil = texte_Outil & "<button id = ""SVert" & nbBouton & """ tag=""SVert"" image=""SV1"" onAction=""crayon"" />"
            texte_Outil = texte_Outil & "<button id = ""SNoir" & nbBouton & """ tag=""SNoir"" image=""SN1"" onAction=""crayon"" />"
            texte_Outil = texte_Outil & "<checkBox id = ""SMot" & nbBouton & """ label=""Mot"" getEnabled = ""SMotEnabled"" getPressed=""SMotPressed"" onAction=""SMotOnAction"" />"
            texte_Outil = texte_Outil & "</box>"
            ' The third box covers font colors with E-prefixed tags.
            texte_Outil = texte_Outil & "<box id = ""boxCrayon3" & nbBouton & """ >"
            texte_Outil = texte_Outil & "<gallery idMso=""FontColorPicker"" showLabel=""false""/>"
            texte_Outil = texte_Outil & "<button id = ""EJaune" & nbBouton & """ tag=""EJaune"" image=""EJ1"" onAction=""crayon"" />"
            texte_Outil = texte_Outil & "<button id = ""EBleu" & nbBouton & """ tag=""EBleu""  image=""EB1"" onAction=""crayon"" />"
            texte_Outil = texte_Outil & "<button id = ""ERouge" & nbBouton & """ tag=""ERouge"" image=""ER1"" onAction=""crayon"" />"
            texte_Outil = texte_Outil & "<button id = ""EVert" & nbBouton & """ tag=""EVert""  image=""EV1"" onAction=""crayon"" />"
            texte_Outil = texte_Outil & "<button id = ""ENoir" & nbBouton & """ tag=""ENoir""  image=""EN1"" onAction=""crayon"" />"
            ' The third box ends with built-in Bold and Italic toggles instead of a checkbox.
            texte_Outil = texte_Outil & "<toggleButton idMso = ""Bold"" label=""Gras"" /> "
            texte_Outil = texte_Outil & "<toggleButton idMso = ""Italic"" label=""Italique"" />"
            texte_Outil = texte_Outil & "</box>"

        ElseIf typeId = 4 Then
            ' Types 4 and 5 are dynamic galleries: item count and labels come from the
            ' getItemCount and getItemLabel callbacks at run time, so no items are listed here.
            texte_Outil = "<gallery id =""TitresH" & nbBouton & """ label=""En Tête prédéfini"" imageMso=""GoToHeader"" size=""large""  columns=""1"" getItemCount=""getNBNumTitresH"" getItemLabel=""getNumLabelTitresH"" onAction=""InsererTitresH""/>"
        ElseIf typeId = 5 Then
            texte_Outil = "<gallery id =""Titres" & nbBouton & """ label=""Titres"" imageMso=""CreateMacro"" size=""large""  columns=""1"" getItemCount=""getNBNumTitres"" getItemLabel=""getNumLabelTitres"" onAction=""InsererTitres""/>"
        ElseIf typeId = 6 Then

            ' Types 6 and 7 are image-only menus with one button per table, and each button has
            ' its own onAction callback rather than a shared one keyed by tag. Type 6 has ten
            ' entries, TableA1 to TableA10.
            texte_Outil = "<menu id = ""MathsBouton0" & nbBouton & """ itemSize = ""large""  image=""Taddition"" size=""large"" >"
            texte_Outil = texte_Outil & "<button id=""TableA1" & nbBouton & """ image=""A1"" onAction=""TableA1""/>"
            texte_Outil = texte_Outil & "<button id=""TableA2" & nbBouton & """ image=""A2"" onAction=""TableA2""/>"
            texte_Outil = texte_Outil & "<button id=""TableA3" & nbBouton & """ image=""A3"" onAction=""TableA3""/>"
            texte_Outil = texte_Outil & "<button id=""TableA4" & nbBouton & """ image=""A4"" onAction=""TableA4""/>"
            texte_Outil = texte_Outil & "<button id=""TableA5" & nbBouton & """ image=""A5"" onAction=""TableA5""/>"
            texte_Outil = texte_Outil & "<button id=""TableA6" & nbBouton & """ image=""A6"" onAction=""TableA6""/>"
            texte_Outil = texte_Outil & "<button id=""TableA7" & nbBouton & """ image=""A7"" onAction=""TableA7""/>"
            texte_Outil = texte_Outil & "<button id=""TableA8" & nbBouton & """ image=""A8"" onAction=""TableA8""/>"
            texte_Outil = texte_Outil & "<button id=""TableA9" & nbBouton & """ image=""A9"" onAction=""TableA9""/>"
            texte_Outil = texte_Outil & "<button id=""TableA10" & nbBouton & """ image=""A10"" onAction=""TableA10""/>"
            texte_Outil = texte_Outil & "</menu>"

        ElseIf typeId = 7 Then
            ' The ids here are Table2 to Table9 while the callbacks are TableM2 to TableM9. With
            ' nbBouton 3, the first button gets id Table23 and calls TableM2.
            texte_Outil = "<menu id = ""MathsBouton1" & nbBouton & """ itemSize = ""large"" image=""Tmultiplication"" size=""large"" >"
            texte_Outil = texte_Outil & "<button id=""Table2" & nbBouton & """ image=""x2"" onAction=""TableM2""/>"
            texte_Outil = texte_Outil & "<button id=""Table3" & nbBouton & """ image=""x3"" onAction=""TableM3""/>"
            texte_Outil = texte_Outil & "<button id=""Table4" & nbBouton & """ image=""x4"" onAction=""TableM4""/>"
            texte_Outil = texte_Outil & "<button id=""Table5" & nbBouton & """ image=""x5"" onAction=""TableM5""/>"
            texte_Outil = texte_Outil & "<button id=""Table6" & nbBouton & """ image=""x6"" onAction=""TableM6""/>"
            texte_Outil = texte_Outil & "<button id=""Table7" & nbBouton & """ image=""x7"" onAction=""TableM7""/>"
            texte_Outil = texte_Outil & "<button id=""Table8" & nbBouton & """ image=""x8"" onAction=""TableM8""/>"
            texte_Outil = texte_Outil & "<button id=""Table9" & nbBouton & """ image=""x9"" onAction=""TableM9""/>"
            texte_Outil = texte_Outil & "</menu>"

        ElseIf typeId = 8 Then
            ' Type 8 is only the built-in table-insert gallery and uses no counter.
            texte_Outil = "<gallery idMso=""TableInsertGallery"" size=""large""  />"

        ElseIf typeId = 9 Then
            ' Type 9 produces eight large buttons as siblings with no enclosing element, with ids
            ' Fraction1 to Fraction6, then Fraction8 and Fraction9, each with its own callback of
            ' the same name.
            texte_Outil = "<button id=""Fraction1" & nbBouton & """ label=""Une unité"" image=""Fraction1"" size=""large"" onAction=""Fraction1"" />"
            texte_Outil = texte_Outil & "<button id=""Fraction2" & nbBouton & """ label=""1/2 unité"" image=""Fraction2"" size=""large"" onAction=""Fraction2"" />"
            texte_Outil = texte_Outil & "<button id = ""Fraction3" & nbBouton & """ label=""1/3 unité"" image=""Fraction3"" size=""large"" onAction=""Fraction3"" />"
            texte_Outil = texte_Outil & "<button id = ""Fraction4" & nbBouton & """ label=""1/4 unité"" image=""Fraction4"" size=""large"" onAction=""Fraction4"" />"
            texte_Outil = texte_Outil & "<button id = ""Fraction5" & nbBouton & """ label=""1/5 unité"" image=""Fraction5"" size=""large"" onAction=""Fraction5"" />"
            texte_Outil = texte_Outil & "<button id = ""Fraction6" & nbBouton & """ label=""1/6 unité"" image=""Fraction6"" size=""large"" onAction=""Fraction6"" />"
            texte_Outil = texte_Outil & "<button id = ""Fraction8" & nbBouton & """ label=""1/8 unité"" image=""Fraction8"" size=""large"" onAction=""Fraction8"" />"
            texte_Outil = texte_Outil & "<button id = ""Fraction9" & nbBouton & """ label=""1/9 unité"" image=""Fraction9"" size=""large"" onAction=""Fraction9"" />"

        ElseIf typeId = 10 Then
            ' Type 10 emits six sibling buttons sharing the afficherPeriode callback; the tag
            ' names the period so the callback can tell which one was clicked.
            texte_Outil = "<button id=""PeriodeBleue" & nbBouton & """ tag=""PeriodeBleue"" label=""Période bleue"" image=""FrisePB"" size=""large"" onAction=""afficherPeriode"" />"
            texte_Outil = texte_Outil & "<button id=""PeriodeVerte" & nbBouton & """ tag=""PeriodeVerte"" label=""Période verte"" image=""FrisePV"" size=""large"" onAction=""afficherPeriode"" />"
            texte_Outil = texte_Outil & "<button id=""PeriodeMarron" & nbBouton & """ tag=""PeriodeMarron"" label=""Période marron"" image=""FrisePM"" size=""large"" onAction=""afficherPeriode"" />"
            texte_Outil = texte_Outil & "<button id=""PeriodeRose" & nbBouton & """ tag=""PeriodeRose"" label=""Période rose"" image=""FrisePR"" size=""large"" onAction=""afficherPeriode"" />"
            texte_Outil = texte_Outil & "<button id=""PeriodeOrange" & nbBouton & """ tag=""PeriodeOrange"" label=""Période orange"" image=""FrisePO"" size=""large"" onAction=""afficherPeriode"" />"
            texte_Outil = texte_Outil & "<button id=""PeriodeJaune" & nbBouton & """ tag=""PeriodeJaune"" label=""Période jaune"" image=""FrisePJ"" size=""large"" onAction=""afficherPeriode"" />"

        ElseIf typeId = 11 Then
            ' Types 11 to 15 wrap a built-in control named by idMso in column 2 with the label
            ' from column 3. They differ only in element and size: 11 is a normal gallery, 12 a
            ' large gallery, 13 a large button, 14 a large toggle and 15 a normal toggle.
            texte_Outil = "<gallery idMso=""" & select_Creation(0)(2) & """ label =""" & select_Creation(0)(3) & """/> "

        ElseIf typeId = 12 Then
            texte_Outil = "<gallery idMso=""" & select_Creation(0)(2) & """ size=""large"" label =""" & select_Creation(0)(3) & """/> "


        ElseIf typeId = 13 Then
            texte_Outil = "<button idMso=""" & select_Creation(0)(2) & """ size=""large"" label =""" & select_Creation(0)(3) & """/> "

        ElseIf typeId = 14 Then
            texte_Outil = "<toggleButton idMso=""" & select_Creation(0)(2) & """ size=""large"" label =""" & select_Creation(0)(3) & """/> "

        ElseIf typeId = 15 Then
            texte_Outil = "<toggleButton idMso=""" & select_Creation(0)(2) & """ label =""" & select_Creation(0)(3) & """/> "

        ElseIf typeId = 16 Then
            ' Type 16 groups the four built-in alignment toggles in one large menu. Types 17 to
            ' 19, and any number above 31, match no branch, so they return an empty fragment while
            ' still consuming a counter value.
            texte_Outil = "<menu id=""menu" & nbBouton & """ label=""Alignement"" imageMso =""ViewDraftView"" size =""large"">"
            texte_Outil = texte_Outil & "<toggleButton idMso=""AlignLeft"" label=""Gauche"" />"
            texte_Outil = texte_Outil & "<toggleButton idMso=""AlignCenter"" label=""Centrer"" />"
            texte_Outil = texte_Outil & "<toggleButton idMso=""AlignRight"" label=""droite"" />"
            texte_Outil = texte_Outil & "<toggleButton idMso=""AlignJustify"" label=""Justifier"" />"
            texte_Outil = texte_Outil & "</menu>"

        ElseIf typeId = 20 Then
            ' Type 20 is one menu of six date buttons, all routed to InsererDate and told apart by
            ' tag.
            texte_Outil = "<menu id=""Date" & nbBouton & """ label=""Insérer Date"" imageMso=""ReviewCombineRevisions"" size=""large"" >"
            texte_Outil = texte_Outil & "<button id=""DateFrancais" & nbBouton & """ tag=""DateFrancais"" label=""en français"" image=""DrapeauF"" onAction=""InsererDate"" />"
            texte_Outil = texte_Outil & "<button id=""DateAnglais" & nbBouton & """ tag =""DateAnglais"" label=""en anglais"" image=""DrapeauAn"" onAction=""InsererDate"" />"
            texte_Outil = texte_Outil & "<button id=""DateAllemand" & nbBouton & """ tag=""DateAllemand"" label=""en allemand"" image=""DrapeauAl"" onAction=""InsererDate"" />"
            texte_Outil = texte_Outil & "<button id=""DateEspagnol" & nbBouton & """ tag=""DateEspagnol"" label=""en espagnol""  image=""DrapeauE"" onAction=""InsererDate"" />"
            texte_Outil = texte_Outil & "<button id=""DateItalien" & nbBouton & """ tag=""DateItalien"" label=""en italien"" image=""DrapeauI"" onAction=""InsererDate"" />"
            texte_Outil = texte_Outil & "<button id=""DateNeerlandais" & nbBouton & """ tag=""DateNeerlandais"" label=""en néerlandais"" image=""DrapeauNeerlandais"" onAction=""InsererDate"" />"
            texte_Outil = texte_Outil & "</menu>"

        ElseIf typeId = 21 Then
            ' Type 21 follows the shape of type 20 for evaluations through insererEvaluation, with
            ' five languages.
            texte_Outil = "<menu id=""EvaluationLangue" & nbBouton & """ label=""Evaluation"" imageMso=""FunctionsTextInsertGallery"" size=""large"">"
            texte_Outil = texte_Outil & "<button id=""EvaluationFrancais" & nbBouton & """ tag=""EvaluationFrancais"" label=""en français"" image=""DrapeauF"" onAction=""insererEvaluation"" />"
            texte_Outil = texte_Outil & "<button id=""EvaluationAnglais" & nbBouton & """ tag=""EvaluationAnglais"" label=""en anglais""  image=""DrapeauAn"" onAction=""insererEvaluation"" />"
            texte_Outil = texte_Outil & "<button id=""EvaluationAllemand" & nbBouton & """ tag=""EvaluationAllemand"" label=""en allemand""  image=""DrapeauAl"" onAction=""insererEvaluation"" />"
            texte_Outil = texte_Outil & "<button id=""EvaluationEspagnol" & nbBouton & """ tag=""EvaluationEspagnol"" label=""en espagnol""  image=""DrapeauE"" onAction=""insererEvaluation"" />"
            texte_Outil = texte_Outil & "<button id=""EvaluationItalien" & nbBouton & """ tag=""EvaluationItalien"" label=""en italien""  image=""DrapeauI"" onAction=""insererEvaluation"" />"
            texte_Outil = texte_Outil & "</menu>"

        ElseIf typeId = 22 Then
            ' Type 22 is the addition menu. Separators split it into set-out additions, template
            ' creation, in-line additions and duration additions. The in-line entries share the
            ' insererGabarit callback and are keyed by tag.
            texte_Outil = "<menu id = ""menuAddition" & nbBouton & """ label=""Additions"" image=""addition"" size=""large"" >"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurAdd1" & nbBouton & """ title=""Poseur d'additions"" />"
            texte_Outil = texte_Outil & "<button id = ""AdditionP1" & nbBouton & """ label=""Poser une addition "" onAction=""PoserUneAdditionV1""/>"
            texte_Outil = texte_Outil & "<button id = ""AdditionPT1" & nbBouton & """ label=""Poser une addition à trous"" onAction=""aaAdditionTrous""/>"
            texte_Outil = texte_Outil & "<menuSeparator id = ""separateurAdd2" & nbBouton & """ title=""Créateur de gabarits d'additions"" />"
            texte_Outil = texte_Outil & "<button id = ""AdditionGP1" & nbBouton & """ label=""Créer un gabarit "" onAction=""PoserUneAdditionGV1""/>"
            texte_Outil = texte_Outil & "<menuSeparator id = ""separateurAdd3" & nbBouton & """ title=""Additions en ligne"" />"
            texte_Outil = texte_Outil & "<button id = ""AdditionL2" & nbBouton & """ tag=""AdditionL2"" label=""2 nombres""  onAction=""insererGabarit""/>"
            texte_Outil = texte_Outil & "<button id = ""AdditionL3" & nbBouton & """ tag=""AdditionL3""  label=""3 nombres""  onAction=""insererGabarit""/>"
            texte_Outil = texte_Outil & "<menuSeparator id = ""separateurAdd4" & nbBouton & """ title=""Additions de durée"" />"
            texte_Outil = texte_Outil & "<button id = ""AdditionD" & nbBouton & """ label=""Addition""  image=""dureePlus"" onAction=""afficheAdditionDuree""/>"
            texte_Outil = texte_Outil & "</menu>"

        ElseIf typeId = 23 Then
            ' Type 23 is the subtraction counterpart of type 22, with a single in-line entry
            ' instead of two.
            texte_Outil = "<menu id = ""menuSoustractionT" & nbBouton & """ label=""Soustractions"" image=""soustraction"" size=""large"" >"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurSous1" & nbBouton & """ title=""Poseur de soustractions"" />"
            texte_Outil = texte_Outil & "<button id=""SoustractionP1" & nbBouton & """ label=""Poser une soustraction"" onAction=""PoserUneSoustractionV1""/>"
            texte_Outil = texte_Outil & "<button id=""SoustractionPT1" & nbBouton & """ label=""Poser une soustraction à trous"" onAction=""aaSoustractionTrous""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurSous2" & nbBouton & """ title=""Créateur de gabarits de soustractions"" />"
            texte_Outil = texte_Outil & "<button id=""SoustractionGP1" & nbBouton & """ label=""Créer un gabarit "" onAction=""PoserUneSoustractionGV1""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurSous3" & nbBouton & """ title=""Soustractions en ligne"" />"
            texte_Outil = texte_Outil & "<button id=""SoustractionL2" & nbBouton & """ tag=""SoustractionL2"" label=""2 nombres""  onAction=""insererGabarit""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurSous4" & nbBouton & """ title=""Soustractions de durée"" />"
            texte_Outil = texte_Outil & "<button id=""SoustractionD" & nbBouton & """ label=""Soustraction""  image=""dureeMoins"" onAction=""afficheSoustractionDuree""/>"
            texte_Outil = texte_Outil & "</menu>"

        ElseIf typeId = 24 Then
            ' Type 24 is the multiplication menu in the same shape, without a duration section.
            texte_Outil = "<menu id = ""menuMultiplication" & nbBouton & """ label=""Multiplications"" image=""multiplication"" size =""large"" >"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurMult3" & nbBouton & """ title=""Poseur de multiplications"" />"
            texte_Outil = texte_Outil & "<button id=""MultiplicationP1" & nbBouton & """ label=""Poser une multiplication "" onAction=""PoserUneMultiplicationV1""/>"
            texte_Outil = texte_Outil & "<button id=""MultiplicationPT1" & nbBouton & """ label=""Poser une multiplication à trous"" onAction=""aaMultiplicationTrous""/>"
                texte_Outil = texte_Outil & "<menuSeparator id =""separateurMult1" & nbBouton & """ title=""Créateur de gabarits de multiplications"" />"
            texte_Outil = texte_Outil & "<button id=""MultiplicationGP1" & nbBouton & """ label=""Créer un gabarit "" onAction=""PoserUneMultiplicationGV1""/>"

            texte_Outil = texte_Outil & "<menuSeparator id =""separateurMult2" & nbBouton & """ title=""Multiplications en ligne"" />"
            texte_Outil = texte_Outil & "<button id=""MultiplicationL" & nbBouton & """ tag=""MultiplicationL"" label=""2 nombres""  onAction=""insererGabarit""/>"
            texte_Outil = texte_Outil & "</menu>"

        ElseIf typeId = 25 Then
            ' Type 25 is the division menu; the untitled separators only draw a line between the
            ' Euclidean and decimal entries.
            texte_Outil = "<menu id = ""menuDivision" & nbBouton & """  label = ""Divisions"" image=""division"" size =""large"" >"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurDiv3" & nbBouton & """ title=""Poseur de divisions"" />"
            texte_Outil = texte_Outil & "<button id=""DivisionSV1" & nbBouton & """ label=""Division euclidienne"" onAction=""PoserUneDivisionSV1""/>"
            texte_Outil = texte_Outil & "<button id=""DivisionSVT1" & nbBouton & """ label=""Division euclidienne à trous"" onAction=""aaDivisionTrous""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurDivision1" & nbBouton & """ />"
            texte_Outil = texte_Outil & "<button id=""DivisionD1" & nbBouton & """ label=""Division décimale"" onAction=""PoserUneDivisionV1""/>"

            texte_Outil = texte_Outil & "<menuSeparator id =""separateurDiv1" & nbBouton & """ title=""Créateur de gabarits de divisions"" />"
            texte_Outil = texte_Outil & "<button id=""DivisionSVG1" & nbBouton & """ label=""Gabarit de division euclidienne"" onAction=""PoserUneDivisionSVG1""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurDivision2" & nbBouton & """ />"
            texte_Outil = texte_Outil & "<button id=""DivisionDG1" & nbBouton & """ label=""Gabarit de division décimale"" onAction=""PoserUneDivisionGV1""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurDiv2" & nbBouton & """ title=""Divisions en ligne"" />"
            texte_Outil = texte_Outil & "<button id=""DivisionL" & nbBouton & """ tag=""DivisionL"" label=""2 nombres""  onAction=""insererGabarit""/>"
            texte_Outil = texte_Outil & "</menu>"

        ElseIf typeId = 26 Then
            ' Type 26 nests the full contents of types 22 to 25 as submenus of one large menu,
            ' reusing the same id prefixes. Within one call those ids are all distinct, and a
            ' separate type 22 to 25 tool from another call gets a different suffix.
            texte_Outil = "<menu id = ""menuOperations1" & nbBouton & """ itemSize = ""large"" label=""Opérations complet"" image=""menu_op1"" size=""large"" >"
            texte_Outil = texte_Outil & "<menu id = ""menuAddition" & nbBouton & """ itemSize = ""large"" label=""Additions"" image=""addition""  >"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurAdd1" & nbBouton & """ title=""Poseur d'additions"" />"
            texte_Outil = texte_Outil & "<button id = ""AdditionP1" & nbBouton & """ label=""Poser une addition "" onAction=""PoserUneAdditionV1""/>"
            texte_Outil = texte_Outil & "<button id = ""AdditionPT1" & nbBouton & """ label=""Poser une addition à trous"" onAction=""aaAdditionTrous""/>"
            texte_Outil = texte_Outil & "<menuSeparator id = ""separateurAdd2" & nbBouton & """ title=""Créateur de gabarits d'additions"" />"
            texte_Outil = texte_Outil & "<button id = ""AdditionGP1" & nbBouton & """ label=""Créer un gabarit "" onAction=""PoserUneAdditionGV1""/>"
            texte_Outil = texte_Outil & "<menuSeparator id = ""separateurAdd3" & nbBouton & """ title=""Additions en ligne"" />"
            texte_Outil = texte_Outil & "<button id = ""AdditionL2" & nbBouton & """ tag=""AdditionL2"" label=""2 nombres""  onAction=""insererGabarit""/>"
            texte_Outil = texte_Outil & "<button id = ""AdditionL3" & nbBouton & """ tag=""AdditionL3""  label=""3 nombres""  onAction=""insererGabarit""/>"
            texte_Outil = texte_Outil & "<menuSeparator id = ""separateurAdd4" & nbBouton & """ title=""Additions de durée"" />"
            texte_Outil = texte_Outil & "<button id = ""AdditionD" & nbBouton & """ label=""Addition""  image=""dureePlus"" onAction=""afficheAdditionDuree""/>"
            texte_Outil = texte_Outil & "</menu>"

            texte_Outil = texte_Outil & "<menu id = ""menuSoustractionT" & nbBouton & """ itemSize = ""large"" label=""Soustractions"" image=""soustraction""  >"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurSous1" & nbBouton & """ title=""Poseur de soustractions"" />"
            texte_Outil = texte_Outil & "<button id=""SoustractionP1" & nbBouton & """ label=""Poser une soustraction"" onAction=""PoserUneSoustractionV1""/>"
            texte_Outil = texte_Outil & "<button id=""SoustractionPT1" & nbBouton & """ label=""Poser une soustraction à trous"" onAction=""aaSoustractionTrous""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurSous2" & nbBouton & """ title=""Créateur de gabarits de soustractions"" />"
            texte_Outil = texte_Outil & "<button id=""SoustractionGP1" & nbBouton & """ label=""Créer un gabarit "" onAction=""PoserUneSoustractionGV1""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurSous3" & nbBouton & """ title=""Soustractions en ligne"" />"
            texte_Outil = texte_Outil & "<button id=""SoustractionL2" & nbBouton & """ tag=""SoustractionL2"" label=""2 nombres""  onAction=""insererGabarit""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurSous4" & nbBouton & """ title=""Soustractions de durée"" />"
            texte_Outil = texte_Outil & "<button id=""SoustractionD" & nbBouton & """ label=""Soustraction""  image=""dureeMoins"" onAction=""afficheSoustractionDuree""/>"
            texte_Outil = texte_Outil & "</menu>"

            texte_Outil = texte_Outil & "<menu id = ""menuMultiplication" & nbBouton & """ itemSize = ""large"" label=""Multiplications"" image=""multiplication""  >"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurMult3" & nbBouton & """ title=""Poseur de multiplications"" />"
            texte_Outil = texte_Outil & "<button id=""MultiplicationP1" & nbBouton & """ label=""Poser une multiplication "" onAction=""PoserUneMultiplicationV1""/>"
            texte_Outil = texte_Outil & "<button id=""MultiplicationPT1" & nbBouton & """ label=""Poser une multiplication à trous"" onAction=""aaMultiplicationTrous""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurMult1" & nbBouton & """ title=""Créateur de gabarits de multiplications"" />"
            texte_Outil = texte_Outil & "<button id=""MultiplicationGP1" & nbBouton & """ label=""Créer un gabarit "" onAction=""PoserUneMultiplicationGV1""/>"

            texte_Outil = texte_Outil & "<menuSeparator id =""separateurMult2" & nbBouton & """ title=""Multiplications en ligne"" />"
            texte_Outil = texte_Outil & "<button id=""MultiplicationL" & nbBouton & """ tag=""MultiplicationL"" label=""2 nombres""  onAction=""insererGabarit""/>"
            texte_Outil = texte_Outil & "</menu>"

            texte_Outil = texte_Outil & "<menu id = ""menuDivision" & nbBouton & """  itemSize = ""large"" label = ""Divisions"" image=""division""  >"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurDiv3" & nbBouton & """  title=""Poseur de divisions"" />"
            texte_Outil = texte_Outil & "<button id=""DivisionSV1" & nbBouton & """ label=""Division euclidienne"" onAction=""PoserUneDivisionSV1""/>"
            texte_Outil = texte_Outil & "<button id=""DivisionSVT1" & nbBouton & """ label=""Division euclidienne à trous"" onAction=""aaDivisionTrous""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurDivision1" & nbBouton & """ />"
            texte_Outil = texte_Outil & "<button id=""DivisionD1" & nbBouton & """ label=""Division décimale"" onAction=""PoserUneDivisionV1""/>"

            texte_Outil = texte_Outil & "<menuSeparator id =""separateurDiv1" & nbBouton & """ title=""Créateur de gabarits de divisions"" />"
            texte_Outil = texte_Outil & "<button id=""DivisionSVG1" & nbBouton & """ label=""Gabarit de division euclidienne"" onAction=""PoserUneDivisionSVG1""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurDivision2" & nbBouton & """ />"
            texte_Outil = texte_Outil & "<button id=""DivisionDG1" & nbBouton & """ label=""Gabarit de division décimale"" onAction=""PoserUneDivisionGV1""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurDiv2" & nbBouton & """ title=""Divisions en ligne"" />"
            texte_Outil = texte_Outil & "<button id=""DivisionL" & nbBouton & """ tag=""DivisionL"" label=""2 nombres""  onAction=""insererGabarit""/>"
            texte_Outil = texte_Outil & "</menu>"
            ' Closes the outer menu opened at the start of this branch; each of the four inner
            ' menus is closed separately above.
            texte_Outil = texte_Outil & "</menu>"

        ElseIf typeId = 27 Then
            ' Type 27 is a reduced form of type 26: the same four submenus without the
            ' hole-filling entries and without the duration sections.
            texte_Outil = "<menu id = ""menuOperations2" & nbBouton & """ itemSize = ""large"" label=""Opérations simplifié"" image=""menu_op2"" size=""large"" >"
            texte_Outil = texte_Outil & "<menu id = ""menuAddition" & nbBouton & """ itemSize = ""large"" label=""Additions"" image=""addition""  >"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurAdd1" & nbBouton & """ title=""Poseur d'additions"" />"
            texte_Outil = texte_Outil & "<button id = ""AdditionP1" & nbBouton & """ label=""Poser une addition "" onAction=""PoserUneAdditionV1""/>"
            texte_Outil = texte_Outil & "<menuSeparator id = ""separateurAdd2" & nbBouton & """ title=""Créateur de gabarits d'additions"" />"
            texte_Outil = texte_Outil & "<button id = ""AdditionGP1" & nbBouton & """ label=""Créer un gabarit "" onAction=""PoserUneAdditionGV1""/>"
            texte_Outil = texte_Outil & "<menuSeparator id = ""separateurAdd3" & nbBouton & """ title=""Additions en ligne"" />"
            texte_Outil = texte_Outil & "<button id = ""AdditionL2" & nbBouton & """ tag=""AdditionL2"" label=""2 nombres""  onAction=""insererGabarit""/>"
            texte_Outil = texte_Outil & "<button id = ""AdditionL3" & nbBouton & """ tag=""AdditionL3""  label=""3 nombres""  onAction=""insererGabarit""/>"
            texte_Outil = texte_Outil & "</menu>"
            texte_Outil = texte_Outil & "<menu id = ""menuSoustractionT" & nbBouton & """ itemSize = ""large"" label=""Soustractions"" image=""soustraction""  >"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurSous1" & nbBouton & """ title=""Poseur de soustractions"" />"
            texte_Outil = texte_Outil & "<button id=""SoustractionP1" & nbBouton & """ label=""Poser une soustraction"" onAction=""PoserUneSoustractionV1""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurSous2" & nbBouton & """ title=""Créateur de gabarits de soustractions"" />"
            texte_Outil = texte_Outil & "<button id=""SoustractionGP1" & nbBouton & """ label=""Créer un gabarit "" onAction=""PoserUneSoustractionGV1""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurSous3" & nbBouton & """ title=""Soustractions en ligne"" />"
            texte_Outil = texte_Outil & "<button id=""SoustractionL2" & nbBouton & """ tag=""SoustractionL2"" label=""2 nombres""  onAction=""insererGabarit""/>"
            texte_Outil = texte_Outil & "</menu>"

            texte_Outil = texte_Outil & "<menu id = ""menuMultiplication" & nbBouton & """ itemSize = ""large"" label=""Multiplications"" image=""multiplication""  >"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurMult3" & nbBouton & """ title=""Poseur de multiplications"" />"
            texte_Outil = texte_Outil & "<button id=""MultiplicationP1" & nbBouton & """ label=""Poser une multiplication "" onAction=""PoserUneMultiplicationV1""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurMult1" & nbBouton & """ title=""Créateur de gabarits de multiplications"" />"
            texte_Outil = texte_Outil & "<button id=""MultiplicationGP1" & nbBouton & """ label=""Créer un gabarit "" onAction=""PoserUneMultiplicationGV1""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurMult2" & nbBouton & """ title=""Multiplications en ligne"" />"
            texte_Outil = texte_Outil & "<button id=""MultiplicationL" & nbBouton & """ tag=""MultiplicationL"" label=""2 nombres""  onAction=""insererGabarit""/>"
            texte_Outil = texte_Outil & "</menu>"

            texte_Outil = texte_Outil & "<menu id = ""menuDivision" & nbBouton & """  itemSize = ""large"" label = ""Divisions"" image=""division""  >"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurDiv3" & nbBouton & """  title=""Poseur de divisions"" />"
            texte_Outil = texte_Outil & "<button id=""DivisionSV1" & nbBouton & """ label=""Division euclidienne"" onAction=""PoserUneDivisionSV1""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurDivision1" & nbBouton & """ />"
            texte_Outil = texte_Outil & "<button id=""DivisionD1" & nbBouton & """ label=""Division décimale"" onAction=""PoserUneDivisionV1""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurDiv1" & nbBouton & """ title=""Créateur de gabarits de divisions"" />"
            texte_Outil = texte_Outil & "<button id=""DivisionSVG1" & nbBouton & """ label=""Gabarit de division euclidienne"" onAction=""PoserUneDivisionSVG1""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurDivision2" & nbBouton & """ />"
            texte_Outil = texte_Outil & "<button id=""DivisionDG1" & nbBouton & """ label=""Gabarit de division décimale"" onAction=""PoserUneDivisionGV1""/>"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurDiv2" & nbBouton & """ title=""Divisions en ligne"" />"
            texte_Outil = texte_Outil & "<button id=""DivisionL" & nbBouton & """ tag=""DivisionL"" label=""2 nombres""  onAction=""insererGabarit""/>"
            texte_Outil = texte_Outil & "</menu>"
            texte_Outil = texte_Outil & "</menu>"

        ElseIf typeId = 28 Then
            ' Type 28 offers only the two duration operations, with the same ids and callbacks as
            ' the duration entries of types 22, 23 and 26.
            texte_Outil = "<menu id = ""menuOperationsDuree" & nbBouton & """ itemSize = ""large"" label=""Opérations de durée"" image=""dureePlus"" size=""large"" >"
            texte_Outil = texte_Outil & "<button id = ""AdditionD" & nbBouton & """ label=""Addition""  image=""dureePlus"" onAction=""afficheAdditionDuree""/>"
            texte_Outil = texte_Outil & "<button id=""SoustractionD" & nbBouton & """ label=""Soustraction""  image=""dureeMoins"" onAction=""afficheSoustractionDuree""/>"
            texte_Outil = texte_Outil & "</menu>"

        ElseIf typeId = 29 Then
            ' Type 29 offers conversion and number-decomposition tables, all handled by
            ' creerTableauConversion and distinguished by tag.
            texte_Outil = "<menu id = ""menuConversion" & nbBouton & """ itemSize = ""large"" label=""Tableaux de conversion"" image=""conversion"" size=""large"">"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurConversion1" & nbBouton & """ title=""Tableaux de conversion à insérer"" />"
            texte_Outil = texte_Outil & "<button id=""ConversionLongueur" & nbBouton & """ tag=""ConversionLongueur"" label=""Longueur"" image=""metreRuban"" onAction=""creerTableauConversion"" />"
            texte_Outil = texte_Outil & "<button id=""ConversionMasse" & nbBouton & """ tag=""ConversionMasse"" label = ""Masse"" image=""Poids"" onAction=""creerTableauConversion"" />"
            texte_Outil = texte_Outil & "<button id=""ConversionCapacite" & nbBouton & """ tag=""ConversionCapacite"" label = ""Capacité"" image=""capacite"" onAction=""creerTableauConversion"" />"
            texte_Outil = texte_Outil & "<button id=""ConversionVolume" & nbBouton & """ tag=""ConversionVolume"" label = ""Volume"" image=""volume"" onAction=""creerTableauConversion"" />"
            texte_Outil = texte_Outil & "<button id=""ConversionVierge" & nbBouton & """ tag=""ConversionVierge"" label = ""Tableau vide"" image=""conversion"" onAction=""creerTableauConversion"" />"
            texte_Outil = texte_Outil & "<menuSeparator id =""separateurConversion2" & nbBouton & """ title=""Décomposer des nombres"" />"
            texte_Outil = texte_Outil & "<button id=""MCDU" & nbBouton & """ tag=""MCDU"" label=""MCDU"" image=""MCDU"" onAction=""creerTableauConversion"" />"
            texte_Outil = texte_Outil & "<button id=""GNombres" & nbBouton & """ tag=""GNombres"" label=""Grands nombres"" image=""GrandsNombres"" onAction=""creerTableauConversion"" />"
            texte_Outil = texte_Outil & "<button id=""NombresDecimaux" & nbBouton & """ tag=""NombresDecimaux"" label=""Nombres décimaux"" image=""GrandsNombres"" onAction=""creerTableauConversion"" />"
            texte_Outil = texte_Outil & "</menu>"

        ElseIf typeId = 30 Then
            ' Type 30 emits three boxes: a split button holding the alignment toggles, the
            ' built-in numbering and bullet galleries, and the subscript, superscript and
            ' strikethrough toggles.
            texte_Outil = "<box id=""boxWord1" & nbBouton & """>"
            texte_Outil = texte_Outil & "<splitButton id=""splitButton" & nbBouton & """ showLabel=""false""> "
            texte_Outil = texte_Outil & "<menu id=""menu" & nbBouton & """ >"
            texte_Outil = texte_Outil & "<toggleButton idMso=""AlignLeft"" label=""Gauche"" />"
            texte_Outil = texte_Outil & "<toggleButton idMso=""AlignCenter"" label=""Centrer"" />"
            texte_Outil = texte_Outil & "<toggleButton idMso=""AlignRight"" label=""droite"" />"
            texte_Outil = texte_Outil & "<toggleButton idMso=""AlignJustify"" label=""Justifier"" />"
            texte_Outil = texte_Outil & "</menu>"
            texte_Outil = texte_Outil & "</splitButton>"
            texte_Outil = texte_Outil & "</box>"

            texte_Outil = texte_Outil & "<box id=""boxWord2" & nbBouton & """>"
            texte_Outil = texte_Outil & "<gallery idMso=""NumberingGalleryWord"" showLabel=""false"" />"
            texte_Outil = texte_Outil & "<gallery idMso=""BulletsGalleryWord"" showLabel=""false""/>"
            texte_Outil = texte_Outil & "</box>"

            texte_Outil = texte_Outil & "<box id=""boxWord3" & nbBouton & """> "
            texte_Outil = texte_Outil & "<toggleButton idMso=""Subscript"" label=""Subscript"" />"
            texte_Outil = texte_Outil & "<toggleButton idMso=""Superscript"" label=""Superscript"" />"
            texte_Outil = texte_Outil & "<toggleButton idMso=""Strikethrough"" label=""Barré"" /> "
            texte_Outil = texte_Outil & "</box> "

        ElseIf typeId = 31 Then
            ' Type 31 pairs each corrector button with a check-mark button whose visibility is
            ' decided by its getVisible callback.
            texte_Outil = "<box id=""boxCorrecteur" & nbBouton & """>"
            texte_Outil = texte_Outil & "<button id=""CorrecteurOn" & nbBouton & """ label=""Correcteur ON"" image=""CorrecteurOn"" size=""large"" onAction=""CorrecteurOn""/>"
            texte_Outil = texte_Outil & "<button id=""on" & nbBouton & """ imageMso=""TagMarkComplete"" getVisible=""fncGetVisibleON""/>"
            texte_Outil = texte_Outil & "<button id=""CorrecteurOff" & nbBouton & """ label=""Correcteur OFF"" image=""CorrecteurOff"" size=""large"" onAction=""CorrecteurOff""/>"
            texte_Outil = texte_Outil & "<button id=""off" & nbBouton & """ imageMso=""TagMarkComplete"" getVisible=""fncGetVisibleOFF""/>"
            texte_Outil = texte_Outil & "</box>"
        End If
        ' Assigning to the function name sets the return value without leaving the function, so
        ' the counter below still advances.
        Creer_Outil = texte_Outil
        ' Advances once per call, so consecutive tools get consecutive suffixes. For example,
        ' three tools built from nbBouton 0 use suffixes 0, 1 and 2.
        nbBouton = nbBouton + 1
    End Function


    ''' <summary>
    ''' Builds the final markup when the form is closed: one Creer_Outil call per ListBox3 entry, in
    ''' list order. The order set with Haut and Bas is therefore the order of the controls in the
    ''' XML.
    ''' </summary>
    Private Sub Fermer_Click(sender As Object, e As EventArgs) Handles Fermer.Click
        Dim k As Integer
        Dim n As Integer
        For k = 0 To ListBox3.Items.Count - 1
            ' Each number is fetched by selecting its row and reading SelectedItem. The row is
            ' deselected right afterwards so that on the next pass SelectedItem returns the next
            ' entry.
            ListBox3.SetSelected(k, True)
            ' The stored value goes through ToString and an implicit conversion to Integer, so
            ' each ListBox3 entry must be a numeric catalogue number.
            n = ListBox3.SelectedItem.ToString
            outil.Append(Creer_Outil(n))
            ListBox3.SetSelected(k, False)

        Next

        ' Appelant's text decides which form receives the markup: exactly groupe sends it to
        ' AjouterGroupe.groupe, and anything else sends it to AjouterOnglet.texteOutil. In both
        ' cases this form closes before the receiving form is shown.
        If Appelant.Text = "groupe" Then
            ' Appends rather than replaces, so markup already held by the receiving builder is
            ' kept and this form's tools follow it; the same holds for the AjouterOnglet path.
            AjouterGroupe.groupe.Append(outil.ToString)
            Me.Close()
            AjouterGroupe.Show()
        Else
            AjouterOnglet.texteOutil.Append(outil.ToString)
            Me.Close()
            AjouterOnglet.Show()
        End If
    End Sub
    ''' <summary>
    ''' Resets all state each time the form loads: a new empty builder, a fresh catalogue from
    ''' GetOutils, an empty filter list and both chosen-tool lists cleared.
    ''' </summary>
    Private Sub AjouterOutils_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        outil = New StringBuilder
        ' tableOutils stays the full catalogue; the filtered list is copied from it, and it is
        ' what index 0 of the combo box restores.
        tableOutils = GetOutils()
        tableOutilsSelection = New ArrayList
        ' ListBox1 shows monLabel and keeps monNumero as its value. These member names remain in
        ' effect when the combo box later swaps the data source.
        ListBox1.DataSource = tableOutils
        ListBox1.DisplayMember = "monLabel"
        ListBox1.ValueMember = "monNumero"
        ' Both chosen-tool lists are emptied together, so they start aligned.
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()
    End Sub
    ''' <summary>
    ''' Adds the highlighted catalogue tool to the chosen lists, its label into ListBox2 and its
    ''' number into ListBox3 at the same position. The same tool can be added more than once; each
    ''' copy later gets its own counter suffix.
    ''' </summary>
    Private Sub ButSelection_Click(sender As Object, e As EventArgs) Handles ButSelection.Click
        ' This local outil hides the StringBuilder field of the same name inside this method.
        Dim outil As classeOutils = CType(ListBox1.SelectedItem, classeOutils)

        ' With nothing selected, outil is Nothing and reading monLabel throws before either list
        ' changes; the empty Catch turns that into a no-op.
        Try
            ListBox2.Items.Add(outil.monLabel)
            ListBox3.Items.Add(outil.monNumero)

        Catch exp As System.Exception
        End Try

    End Sub
    ''' <summary>
    ''' Removes the highlighted entry from both lists at the same index, so they stay aligned.
    ''' </summary>
    Private Sub ButDeselection_Click(sender As Object, e As EventArgs) Handles ButDeselection.Click
        Dim idx_selected As Integer = ListBox2.SelectedIndex

        ' With no selection the index is -1, so RemoveAt throws on ListBox2 before ListBox3 is
        ' touched. The empty Catch ignores it, which leaves both lists unchanged.
        Try
            ListBox2.Items.RemoveAt(idx_selected)
            ListBox3.Items.RemoveAt(idx_selected)

        Catch exp As System.Exception
        End Try

    End Sub
    ''' <summary>
    ''' Filters the catalogue by the category picked in the combo box. Index 0, and any index
    ''' outside 1 to 10, shows the whole catalogue. Indexes 1 to 10 copy the tools whose monOnglet
    ''' equals one category string into tableOutilsSelection and show that list.
    ''' </summary>
    Private Sub ComboBoxChoixCde_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxChoixCde.SelectedIndexChanged
        Dim selection As IEnumerable
        Dim index_choix As Integer

        ' Moves the catalogue highlight back to the first row before the data source changes.
        ListBox1.SelectedIndex = 0
        ' The filter list is reused from one call to the next, so it is emptied first; otherwise
        ' matches from the previous category would remain.
        tableOutilsSelection.Clear()

        index_choix = ComboBoxChoixCde.SelectedIndex
        Select Case index_choix
            'tous
            Case 0
                ' The full catalogue is the same object every time and its contents do not change
                ' here, so a single assignment is enough.
                ListBox1.DataSource = tableOutils
            'general
            Case 1
                ' Exact comparison on monOnglet. The query is deferred and only runs in the For
                ' Each that copies its matches.
                selection = From outil As classeOutils In tableOutils Where outil.monOnglet = "General" Select outil
                For Each element As classeOutils In selection
                    tableOutilsSelection.Add(element)
                Next
                ' Binding tableOutils first and then tableOutilsSelection forces a rebind.
                ' Reassigning the same ArrayList object that is already the DataSource is not seen
                ' as a change, and an ArrayList raises no change notifications, so ListBox1 would
                ' keep showing the previous category.
                ListBox1.DataSource = tableOutils
                ListBox1.DataSource = tableOutilsSelection
                ' Refresh only repaints; the rebind above is what updates the items.
                ListBox1.Refresh()
            'Texte
            Case 2
                selection = From outil As classeOutils In tableOutils Where outil.monOnglet = "Texte" Select outil
                For Each element As classeOutils In selection
                    tableOutilsSelection.Add(element)
                Next
                ListBox1.DataSource = tableOutils
                ListBox1.DataSource = tableOutilsSelection
                ListBox1.Refresh()
            'Texte à insérer
            Case 3
                ' The filter string TexteInserer must match the catalogue's monOnglet spelling
                ' exactly.
                selection = From outil As classeOutils In tableOutils Where outil.monOnglet = "TexteInserer" Select outil
                For Each element As classeOutils In selection
                    tableOutilsSelection.Add(element)
                Next
                ListBox1.DataSource = tableOutils
                ListBox1.DataSource = tableOutilsSelection
                ListBox1.Refresh()
            'Commentaire
            Case 4
                selection = From outil As classeOutils In tableOutils Where outil.monOnglet = "Commentaire" Select outil

                For Each element As classeOutils In selection
                    tableOutilsSelection.Add(element)
                Next
                ListBox1.DataSource = tableOutils
                ListBox1.DataSource = tableOutilsSelection
                ListBox1.Refresh()
            'Maths
            Case 5
                selection = From outil As classeOutils In tableOutils Where outil.monOnglet = "Maths" Select outil

                For Each element As classeOutils In selection
                    tableOutilsSelection.Add(element)
                Next
                ListBox1.DataSource = tableOutils
                ListBox1.DataSource = tableOutilsSelection
                ListBox1.Refresh()
            'Tableau
            Case 6
                selection = From outil As classeOutils In tableOutils Where outil.monOnglet = "Tableau" Select outil
                For Each element As classeOutils In selection
                    tableOutilsSelection.Add(element)
                Next
                ListBox1.DataSource = tableOutils
                ListBox1.DataSource = tableOutilsSelection
                ListBox1.Refresh()

                'Numération/Fraction
            Case 7
                ' Index 7 filters on the single category string Fraction.
                selection = From outil As classeOutils In tableOutils Where outil.monOnglet = "Fraction" Select outil
                For Each element As classeOutils In selection
                    tableOutilsSelection.Add(element)
                Next
                ListBox1.DataSource = tableOutils
                ListBox1.DataSource = tableOutilsSelection
                ListBox1.Refresh()
            'Histoire
            Case 8
                selection = From outil As classeOutils In tableOutils Where outil.monOnglet = "Histoire" Select outil
                For Each element As classeOutils In selection
                    tableOutilsSelection.Add(element)
                Next
                ListBox1.DataSource = tableOutils
                ListBox1.DataSource = tableOutilsSelection
                ListBox1.Refresh()
            'Sciences
            Case 9
                selection = From outil As classeOutils In tableOutils Where outil.monOnglet = "Sciences" Select outil
                For Each element As classeOutils In selection
                    tableOutilsSelection.Add(element)
                Next
                ListBox1.DataSource = tableOutils
                ListBox1.DataSource = tableOutilsSelection
                ListBox1.Refresh()
            ' Index 10 keeps the tools whose monOnglet is Word.
            Case 10
                selection = From outil As classeOutils In tableOutils Where outil.monOnglet = "Word" Select outil
                For Each element As classeOutils In selection
                    tableOutilsSelection.Add(element)
                Next
                ListBox1.DataSource = tableOutils
                ListBox1.DataSource = tableOutilsSelection
                ListBox1.Refresh()

            ' Any other index, including -1 when the combo box has no selection, falls back to the
            ' full catalogue.
            Case Else
                ListBox1.DataSource = tableOutils
        End Select
    End Sub
    ''' <summary>
    ''' Moves the highlighted chosen tool one place up in both lists, which puts its markup one
    ''' place earlier in Fermer_Click's output.
    ''' </summary>
    Private Sub Haut_Click(sender As Object, e As EventArgs) Handles Haut.Click
        Dim index As Integer = ListBox2.SelectedIndex

        ' Index 0 (already at the top) and -1 (nothing selected) are both left as they are.
        If index > 0 Then
            ' Inserts a copy above the entry before removing the original, which the insert has
            ' shifted to index + 1. Example: [A, B, C] with C at 2 becomes [A, C, B, C], and
            ' removing index 3 gives [A, C, B].
            ListBox2.Items.Insert(index - 1, ListBox2.Items(index))
            ListBox3.Items.Insert(index - 1, ListBox3.Items(index))
            ListBox2.Items.RemoveAt(index + 1)
            ListBox3.Items.RemoveAt(index + 1)
            ' Keeps the moved entry highlighted in both lists, so repeated clicks keep moving the
            ' same tool.
            ListBox2.SelectedIndex = index - 1
            ListBox3.SelectedIndex = index - 1
        End If
    End Sub
    ''' <summary>
    ''' Moves the highlighted chosen tool one place down in both lists, which puts its markup one
    ''' place later in the output.
    ''' </summary>
    Private Sub Bas_Click(sender As Object, e As EventArgs) Handles Bas.Click
        Dim index As Integer = ListBox2.SelectedIndex
        ' Excludes the last entry and the no-selection value -1. And evaluates both tests, which
        ' has no side effect here.
        If index < ListBox2.Items.Count - 1 And index <> -1 Then
            ' Inserting at index + 2 puts the copy just after the next entry, and removing the
            ' original at index shifts everything back by one. Example: [A, B, C] with A at 0
            ' becomes [A, B, A, C], then [B, A, C], and the selection moves to 1.
            ListBox2.Items.Insert(index + 2, ListBox2.Items(index))
            ListBox3.Items.Insert(index + 2, ListBox3.Items(index))
            ListBox2.Items.RemoveAt(index)
            ListBox3.Items.RemoveAt(index)
            ListBox2.SelectedIndex = index + 1
            ListBox3.SelectedIndex = index + 1
        End If
    End Sub
End Class
