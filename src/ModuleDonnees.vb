''' <summary>
''' Builds two catalogues of the same tool entries. GetTable returns a DataTable whose rows describe
''' each entry as ribbon-style pieces: control id, label, image attribute, callback name and extra
''' attribute text. GetOutils returns an ArrayList of classeOutils objects that pair each entry
''' number with a display name and a group name such as General, Texte, Maths or Word. The num
''' column of the table and the first constructor argument in the list cover exactly the same
''' numbers, 1 to 154 without 17 plus 200 to 213, so that number is the key joining the two. The
''' collections list entries in different orders and with different wording, so they line up by
''' number and not by position. Both functions take no input and build new objects on every call.
''' </summary>
Module ModuleDonnees
	''' <summary>
	''' Builds the tool table from scratch: the schema is declared first, then one Rows.Add per
	''' entry, and the filled table is returned. No primary key or unique constraint is set.
	''' Rows.Find therefore cannot be used on num, since it throws without a primary key, and a
	''' repeated num would be accepted silently. Look rows up with Select or a loop instead.
	''' </summary>
	Function GetTable() As DataTable
		' A new DataTable is created on each call, so changes a caller made to a previously
		' returned table are not present in the new one.
		table = New DataTable()
		'Definit le schéma de la table
		table.Columns.Add("num", GetType(Integer))
		' typeId is an Integer column, yet every row passes it as text such as "0" or "13". The
		' DataTable converts each string to Integer on insert, so a non-numeric string here would
		' make Rows.Add throw. Rows with typeId 0 give all eight values, and every row with
		' another code gives three, four or seven.
		table.Columns.Add("typeId", GetType(Integer))
		' idMso holds a built-in control name on some rows (e.g. HeaderFooterEditHeader,
		' ShapeFillColorPicker). On others it holds a key that tells apart rows sharing one
		' callback (e.g. DateFrancais). It holds the caption text on the num 201 to 209 rows, and
		' it is empty for most ordinary buttons.
		table.Columns.Add("idMso", GetType(String))
		table.Columns.Add("label", GetType(String))
		' typeImage is an attribute prefix ending in "=", either "imageMso=" or "image=", so the
		' image value can be appended right after it. These names, like idMso, onAction and
		' getEnabled, match attribute names of Office ribbon XML.
		table.Columns.Add("typeImage", GetType(String))
		' image is the value paired with typeImage: a built-in image name after "imageMso=" (e.g.
		' FileNew) or a custom image name after "image=". Names are not unique: "plan", "Clear",
		' "DrapeauF" and "GrandsNombres" each appear on more than one row.
		table.Columns.Add("image", GetType(String))
		' onAction names the entry's callback. Several entries share one name (InsererDate,
		' insererEvaluation, insererGabarit, creerTableauConversion, ColorierTabLigne,
		' fondTabColonne, InsererZoneEG), and within each such set the idMso key is the column
		' that tells the rows apart.
		table.Columns.Add("onAction", GetType(String))
		' plus carries extra attribute text. It is an empty string on ordinary rows except num
		' 210, and it stays DBNull on rows that stop before it.
		table.Columns.Add("plus", GetType(String))

		'Remplir les lignes
		table.Rows.Add(1, "0", "", "Nouveau", "imageMso=", "FileNew", "nouveauDoc", "")
		' Ordinary entries pass all eight values in column order: num, typeId 0, idMso, label,
		' typeImage, image, onAction, plus. Rows.Add maps values by position only, so dropping or
		' shifting one value moves every later value into the wrong column. Passing more than
		' eight values throws.
		table.Rows.Add(2, "0", "", "Orientation", "imageMso=", "PageOrientationGallery", "Orientation", "")
		' Only three values are given here, so the text lands in idMso and label through plus are
		' left DBNull. Rows.Add fills every column past the last given value with its default,
		' which is DBNull because no DefaultValue is set.
		table.Rows.Add(3, "2", "Saut de page")
		table.Rows.Add(4, "0", "", "Marge étroite", "imageMso=", "PowerPointPageSetup", "MargeEtroite", "")
		table.Rows.Add(5, "0", "", "Style Brisato", "image=", "Noir", "MettreEnForme", "")
		table.Rows.Add(6, "0", "", "Colorier lignes 3", "image=", "BLEU_ROUGE_VERT", "ChoixCouleur_3M", "")
		table.Rows.Add(7, "0", "", "Colorier lignes 2", "image=", "BLEU_VERT", "ChoixCouleur_2", "")
		table.Rows.Add(8, "0", "", "Surligner blanc/C1", "image=", "JAUNE", "ChoixCouleur_1M", "")
		table.Rows.Add(9, "0", "", "Surligner C1/C2", "image=", "GRIS_JAUNE", "ChoixCouleur_2M", "")
		table.Rows.Add(10, "0", "", "Colorier Mots", "image=", "ROUGE_BLEU_VERT", "Texte3CouleursM", "")
		table.Rows.Add(11, "0", "", "Traiter Nombre", "image=", "colorieNombre3", "ColorierNombre", "")
		table.Rows.Add(12, "0", "", "Colorier ponctuation", "image=", "point", "ColorierPonctuation", "")
		table.Rows.Add(13, "0", "", "Effacer couleurs", "imageMso=", "Clear", "EffaceM", "")
		table.Rows.Add(14, "0", "", "Encadrer", "image=", "encadrer", "EncadrementM", "")
		table.Rows.Add(15, "0", "", "Enlever Cadre", "image=", "encadrerOFF", "EnleverCadreM", "")
		' Four-value rows like this one set only num, typeId, idMso and label. typeImage, image,
		' onAction and plus stay DBNull, so a reader of those columns has to handle DBNull as well
		' as empty strings.
		table.Rows.Add(16, "3", "", "Crayon5")
		' num jumps from 16 to 18 here; 17 is used neither in this table nor in GetOutils.
		table.Rows.Add(18, "31", "", "Correcteur ON/OFF")
		table.Rows.Add(19, "0", "", "Langue du correcteur", "imageMso=", "FileCreateDocumentWorkspace", "Langue", "")
		table.Rows.Add(20, "0", "", "Numéro page", "imageMso=", "PageNumbersInHeaderInsertGallery", "InsererNumPage", "")

		'Menu EnTete
		table.Rows.Add(21, "4", "", "En-tête prédéfini")
		' typeId 13 is shared by this built-in header control and by the rows num 143 and 144,
		' which GetOutils names as large-icon variants.
		table.Rows.Add(22, "13", "HeaderFooterEditHeader", "Modifier l'entête")
		table.Rows.Add(23, "0", "", "Effacer l'entête", "imageMso=", "Clear", "EffacerEnTete1", "")

		'Insertion symbole - Menu symboles
		table.Rows.Add(24, "0", "", "Caractères spéciaux langues", "imageMso=", "ContactWebPage", "symbLangues", "")
		table.Rows.Add(25, "0", "", "Caractères Phonétiques", "imageMso=", "TranslationToolTip", "symbPhonetique", "")

		'Menu Date
		table.Rows.Add(200, "20", "", "Insérer Date", "imageMso=", "ReviewCombineRevisions", "")
		' The "Insérer Date" row above (num 200, typeId 20) passes seven values, with the caption
		' in label and an empty onAction, leaving plus DBNull. The six date rows that follow it,
		' num 212 included, all call InsererDate and differ by their idMso key, e.g. DateFrancais
		' versus DateAnglais.
		table.Rows.Add(26, "0", "DateFrancais", "Date en français", "image=", "DrapeauF", "InsererDate", "")
		table.Rows.Add(27, "0", "DateAnglais", "Date en anglais", "image=", "DrapeauAn", "InsererDate", "")
		table.Rows.Add(28, "0", "DateAllemand", "Date en allemand", "image=", "DrapeauAl", "InsererDate", "")
		table.Rows.Add(29, "0", "DateEspagnol", "Date en espagnol", "image=", "DrapeauE", "InsererDate", "")
		table.Rows.Add(30, "0", "DateItalien", "Date en italien", "image=", "DrapeauI", "InsererDate", "")
		table.Rows.Add(212, "0", "DateNeerlandais", "Date en néerlandais", "image=", "DrapeauNeerlandais", "InsererDate", "")

		' Rows are not added in num order: num 212 came just before this num 31 row. Code that
		' walks the rows sees insertion order, not numeric order.
		table.Rows.Add(31, "0", "", "Conjugaison", "imageMso=", "FunctionsLogicalInsertGallery", "InsererConjugaison", "")

		'Titre
		table.Rows.Add(32, "5", "", "Titres")

		'Menu Evaluation
		table.Rows.Add(201, "21", "Evaluation", "", "imageMso=", "FunctionsTextInsertGallery", "")
		' The header above (num 201, typeId 21) differs from the date header: its caption
		' Evaluation sits in idMso and its label is empty. The five evaluation rows share
		' insererEvaluation and are told apart by their idMso key.
		table.Rows.Add(33, "0", "EvaluationFrancais", "Evaluation en français", "image=", "DrapeauF", "insererEvaluation", "")
		table.Rows.Add(34, "0", "EvaluationAnglais", "Evaluation en anglais", "image=", "DrapeauAn", "insererEvaluation", "")
		table.Rows.Add(35, "0", "EvaluationAllemand", "Evaluation en allemand", "image=", "DrapeauAl", "insererEvaluation", "")
		table.Rows.Add(36, "0", "EvaluationEspagnol", "Evaluation en espagnol", "image=", "DrapeauE", "insererEvaluation", "")
		table.Rows.Add(37, "0", "EvaluationItalien", "Evaluation en italien", "image=", "DrapeauI", "insererEvaluation", "")

		'En entete - Nom-Classe-Date
		table.Rows.Add(38, "0", "", "Nom-Classe-Date", "imageMso=", "QuickPartsInsertGallery", "insererNomDate", "")

		'Grammaire
		table.Rows.Add(39, "0", "", "Grammaire Montessori", "imageMso=", "SmartArtChangeColorsGallery", "fonctionMontessori", "")
		table.Rows.Add(40, "0", "", "Grammaire primaire", "imageMso=", "AppointmentColorDialog", "grammaire_tampon", "")
		' num 213 is placed among the grammar rows, out of numeric order, and GetOutils puts it in
		' the same spot.
		table.Rows.Add(213, "0", "", "Grammaire college", "imageMso=", "Grammar", "grammaire_college", "")

		'Commentaires
		table.Rows.Add(41, "0", "", "Enlever Surlignage", "image=", "highlighteNo", "arretSurligne", "")
		' Each highlight colour has its own callback (surlignerJaune, surlignerVert and so on),
		' unlike the date and evaluation rows that share one callback and rely on idMso.
		table.Rows.Add(42, "0", "", "Surligne Jaune", "image=", "highlighteYelow2", "surlignerJaune", "")
		table.Rows.Add(43, "0", "", "Surligne Vert", "image=", "highlighterGreen2", "surlignerVert", "")
		table.Rows.Add(44, "0", "", "Surligne Bleu", "image=", "highlighterBlue2", "surlignerBleu", "")
		table.Rows.Add(45, "0", "", "Surligne Rose", "image=", "highlighteMagenta2", "surlignerRose", "")
		table.Rows.Add(46, "0", "", "Surligne Gris", "image=", "highlighteGris2", "surlignerGris", "")
		table.Rows.Add(47, "0", "", "Surlignage vers Notes", "image=", "extraireHighLight3", "ExtraireNoteColonne", "")
		' num 48 and num 50 share the image "plan" but call different callbacks, ExtrairePlan and
		' ExtraireNote.
		table.Rows.Add(48, "0", "", "Surlignage vers Plan", "image=", "plan", "ExtrairePlan", "")
		table.Rows.Add(49, "0", "", "Créer une note", "image=", "Notes", "CreerNoteColonne", "")
		table.Rows.Add(50, "0", "", "Note vers plan", "image=", "plan", "ExtraireNote", "")

		'Addition
		table.Rows.Add(202, "22", "Addition", "", "image=", "Addition", "")
		' Each operation menu header (num 202 to 205, typeId 22 to 25) follows the seven-value
		' pattern of num 201: caption in idMso, empty label, empty onAction and plus left DBNull.
		' For rows 200 to 209, num equals typeId plus 180, e.g. typeId 22 gives 202, and each
		' typeId from 20 to 29 is used once.
		table.Rows.Add(51, "0", "", "Poser une addition", "image=", "additionP", "PoserUneAdditionV1", "")
		table.Rows.Add(52, "0", "", "Gabarit d'addition", "image=", "additionG", "PoserUneAdditionGV1", "")
		' insererGabarit serves the "2 nombres" and "3 nombres" rows of all four operations (num
		' 53, 54, 59, 64, 70). Their idMso keys are AdditionL2, AdditionL3, SoustractionL2,
		' MultiplicationL and DivisionL.
		table.Rows.Add(53, "0", "AdditionL2", "Addition 2 nombres", "image=", "addition2", "insererGabarit", "")
		table.Rows.Add(54, "0", "AdditionL3", "Addition 3 nombres", "image=", "addition3", "insererGabarit", "")
		table.Rows.Add(55, "0", "", "Addition durée", "image=", "dureePlus", "afficheAdditionDuree", "")
		table.Rows.Add(56, "0", "", "Addition à trous", "image=", "additionT", "aaAdditionTrous", "")

		'Soustraction
		table.Rows.Add(203, "23", "Soustraction", "", "image=", "Soustraction", "")
		table.Rows.Add(57, "0", "", "Poser une soustraction", "image=", "soustractionP", "PoserUneSoustractionV1", "")
		table.Rows.Add(58, "0", "", "Gabarit de soustraction", "image=", "soustractionG", "PoserUneSoustractionGV1", "")
		table.Rows.Add(59, "0", "SoustractionL2", "Soustraction 2 nombres", "image=", "soustraction2", "insererGabarit", "")
		table.Rows.Add(60, "0", "", "Soustraction durée", "image=", "dureeMoins", "afficheSoustractionDuree", "")
		table.Rows.Add(61, "0", "", "Soustraction à trous", "image=", "soustractionT", "aaSoustractionTrous", "")

		' Multiplication header, same shape as the other operation headers, with typeId 24 and num
		' 204.
		table.Rows.Add(204, "24", "Multiplication", "", "image=", "Multiplication", "")
		table.Rows.Add(62, "0", "", "Poser une multiplication", "image=", "multiplicationP", "PoserUneMultiplicationV1", "")
		table.Rows.Add(63, "0", "", "Gabarit de multiplication", "image=", "multiplicationG", "PoserUneMultiplicationGV1", "")
		table.Rows.Add(64, "0", "MultiplicationL", "Multiplication 2 nombres", "image=", "multiplication2", "insererGabarit", "")
		table.Rows.Add(65, "0", "", "Multiplication à trous", "image=", "multiplicationT", "aaMultiplicationTrous", "")

		'Division
		table.Rows.Add(205, "25", "Division", "", "image=", "Division", "")
		' Two division variants are listed, each with a "Poser" row and a "Gabarit" row. GetOutils
		' names the E pair (num 66, 67) euclidienne and the D pair (num 68, 69) décimale.
		table.Rows.Add(66, "0", "", "Poser une division E", "image=", "divisionEP", "PoserUneDivisionSV1", "")
		table.Rows.Add(67, "0", "", "Gabarit de division E", "image=", "divisionEG", "PoserUneDivisionSVG1", "")
		table.Rows.Add(68, "0", "", "Poser une division D", "image=", "divisionDP", "PoserUneDivisionV1", "")
		table.Rows.Add(69, "0", "", "Gabarit de division D", "image=", "divisionDG", "PoserUneDivisionGV1", "")
		table.Rows.Add(70, "0", "DivisionL", "Division 2 nombres", "image=", "division2", "insererGabarit", "")
		table.Rows.Add(71, "0", "", "Division à trous", "image=", "divisionET", "aaDivisionTrous", "")
		' Rows 206 to 208 (typeId 26 to 28) are further seven-value headers with the caption in
		' idMso. The table has no parent column, so which entries belong under which header is not
		' recorded in these rows.
		table.Rows.Add(206, "26", "Menu 4 opérations", "", "image=", "addition", "")
		table.Rows.Add(207, "27", "Menu 4 opérations sans op. durée", "", "image=", "addition", "")
		table.Rows.Add(208, "28", "Menu opérations durée", "", "image=", "dureePlus", "")
		table.Rows.Add(72, "0", "", "Barrer une case", "image=", "barrer", "Barrer", "")
		' typeId 6 and typeId 7 each appear on one row only, as four-value entries with no image
		' or callback.
		table.Rows.Add(73, "6", "", "Table Addition")
		table.Rows.Add(74, "7", "", "Table Multiplication")
		table.Rows.Add(75, "0", "", "Table diviseur", "image=", "iconeTableDiviseur", "AfficherTable", "")
		table.Rows.Add(76, "0", "", "Calculatrice", "imageMso=", "Calculator", "calculatriceShow", "")
		table.Rows.Add(77, "0", "", "Diviseurs d'un nombre", "image=", "iconeDiviseurs", "Diviseurs", "")
		table.Rows.Add(78, "0", "", "GeoGebra", "image=", "Geogebra", "lancerGeoGebra", "")
		table.Rows.Add(79, "0", "", "Cabri", "image=", "cabri", "lancerCabri", "")
		' This is the one row whose plus column is not empty. The doubled quotes are VB escapes,
		' so the stored text is getEnabled="GetEnabledEfface" with real quote characters, ready to
		' be added as one more attribute. Its idMso key, Efface, appears on no other row.
		table.Rows.Add(210, "0", "Efface", "Effacer retenues", "imageMso=", "Clear", "EffaceRetenue", "getEnabled=""GetEnabledEfface""")

		'Tableaux de conversion
		table.Rows.Add(209, "29", "Menu conversion", "", "image=", "conversion", "")
		' Nine conversion rows (num 80 to 88) share creerTableauConversion and differ by their
		' idMso keys, from ConversionLongueur to NombresDecimaux. num 87 and num 88 also share the
		' image GrandsNombres.
		table.Rows.Add(80, "0", "ConversionLongueur", "Conversion Longueur", "image=", "metreRuban", "creerTableauConversion", "")
		table.Rows.Add(81, "0", "ConversionMasse", "Conversion Masse", "image=", "Poids", "creerTableauConversion", "")
		table.Rows.Add(82, "0", "ConversionCapacite", "Conversion Capacité", "image=", "capacite", "creerTableauConversion", "")
		table.Rows.Add(83, "0", "ConversionAire", "Conversion Aire", "image=", "aire", "creerTableauConversion", "")
		table.Rows.Add(84, "0", "ConversionVolume", "Conversion Volume", "image=", "volume", "creerTableauConversion", "")
		table.Rows.Add(85, "0", "ConversionVierge", "Tableau vide", "image=", "conversion", "creerTableauConversion", "")
		table.Rows.Add(86, "0", "MCDU", "MCDU", "image=", "MCDU", "creerTableauConversion", "")
		table.Rows.Add(87, "0", "GNombres", "Grands nombres", "image=", "GrandsNombres", "creerTableauConversion", "")
		table.Rows.Add(88, "0", "NombresDecimaux", "Nombres décimaux", "image=", "GrandsNombres", "creerTableauConversion", "")

		'Maths
		table.Rows.Add(89, "0", "", "Droite/axe Collège", "image=", "DroiteGraduee", "InsererRegleAxe", "")
		' num 89 and num 90 share the DroiteGraduee image but call different callbacks,
		' InsererRegleAxe and regle.
		table.Rows.Add(90, "0", "", "Droite graduée", "image=", "DroiteGraduee", "regle", "")
		table.Rows.Add(91, "0", "", "Symboles - mini éditeur", "image=", "symboleInfini", "AfficherSymboles", "")
		table.Rows.Add(92, "0", "", "Editeur Microsoft", "imageMso=", "EquationEdit", "ConvertEquation", "")
		table.Rows.Add(93, "0", "", "Colorier équation", "image=", "fractions", "colorierFractionNumerique", "")
		table.Rows.Add(94, "0", "", "Colorier parenthèses", "image=", "parentheses", "ColorierParentheses", "")
		table.Rows.Add(95, "0", "", "Colorier relatifs", "image=", "relatif", "colorierNombreRelatif", "")
		table.Rows.Add(96, "0", "", "Tableau proportionnalité", "image=", "ProportionX1", "TableauProportionnalite", "")
		table.Rows.Add(97, "0", "", "Arbre probabilité", "imageMso=", "ListSetNumberingValue", "insereTableau", "")
		table.Rows.Add(98, "0", "", "Tracer Arbre probabilité", "imageMso=", "ModuleInsert", "fenetreArbreProba", "")


		'Tableau Word
		table.Rows.Add(99, "8", "", "Créer tableau")
		' For the four ColorierTabLigne rows the idMso key equals the image name (tableau1 to
		' tableau4), and tableau5 and tableau6 do the same for fondTabColonne. The num 104 and 105
		' rows in between have an empty idMso and their own callbacks.
		table.Rows.Add(100, "0", "tableau1", "Tableau Texte 3C En-tête Noir", "image=", "tableau1", "ColorierTabLigne", "")
		table.Rows.Add(101, "0", "tableau2", "Tableau Texte 3C", "image=", "tableau2", "ColorierTabLigne", "")
		table.Rows.Add(102, "0", "tableau3", "Tableau Texte 2C En-tête Noir", "image=", "tableau3", "ColorierTabLigne", "")
		table.Rows.Add(103, "0", "tableau4", "Tableau Texte 2C", "image=", "tableau4", "ColorierTabLigne", "")
		table.Rows.Add(104, "0", "", "Tableau Texte en noir", "image=", "tableau11", "AnnulerMiseEnForme", "")
		table.Rows.Add(105, "0", "", "Tableau Texte première colonne noir", "image=", "tableau13", "ColonneNoir", "")
		table.Rows.Add(106, "0", "tableau5", "Tableau Fond Colonne jaune/blanc", "image=", "tableau5", "fondTabColonne", "")
		table.Rows.Add(107, "0", "tableau6", "Tableau Fond Colonne jaune/gris", "image=", "tableau6", "fondTabColonne", "")
		table.Rows.Add(108, "0", "", "Tableau Effacer couleurs de fond", "image=", "tableau12", "AnnulerFond", "")
		table.Rows.Add(109, "0", "", "Tableau Repérer colonne", "imageMso=", "FieldsMenu", "TabCol", "")
		table.Rows.Add(110, "0", "", "Tableau Repérer ligne", "imageMso=", "RecordsMoreRecordsMenu", "TabLigne", "")
		table.Rows.Add(111, "0", "", "Tableau Désélectionner ligne/colonne", "imageMso=", "TableEraser", "TabErase", "")

		'Fraction
		table.Rows.Add(112, "9", "", "Fraction")
		' The Fraction row above (num 112, typeId 9) is another four-value row. GetOutils calls it
		' "Fraction 1 à 1/9".
		table.Rows.Add(113, "0", "", "Outil fraction Microsoft", "image=", "Fraction", "InsererFraction", "")
		table.Rows.Add(114, "0", "", "Fraction barre/pizza", "imageMso=", "Chart3DPieChart", "fenetreFractionPizza", "")
		table.Rows.Add(115, "0", "", "Picbille", "image=", "ecureuil", "fenetrePicbille", "")
		table.Rows.Add(116, "0", "", "MHM Accès", "image=", "Animaths2", "fenetreMHM", "")
		table.Rows.Add(117, "0", "", "Décomposition décimale", "imageMso=", "GroupSmartArtQuickStyles", "decomposerShow", "")
		table.Rows.Add(118, "0", "", "Réglettes", "imageMso=", "Chart3DBarChart", "reglette_cuisenaire", "")


		'Frise chronologique
		table.Rows.Add(119, "0", "", "Frise", "imageMso=", "SmartArtLayoutGallery", "afficherFrise", "")
		' typeId 10 appears on this single row.
		table.Rows.Add(120, "10", "", "périodes")
		table.Rows.Add(121, "0", "", "Barre", "image=", "FriseBarre", "InsererBarreFrise", "")
		table.Rows.Add(122, "0", "", "Rupture de temps", "image=", "RuptureTemps", "InsererRuptureTemps", "")
		' The four InsererZoneEG rows are told apart by idMso (ZoneGraduationH/B,
		' FriseEvenementH/B). Two of them use custom images and two use built-in ones.
		table.Rows.Add(123, "0", "ZoneGraduationH", "Zone pour graduation haut", "image=", "ZoneGraduationH", "InsererZoneEG", "")
		table.Rows.Add(124, "0", "ZoneGraduationB", "Zone pour graduation bas", "image=", "ZoneGraduationB", "InsererZoneEG", "")
		table.Rows.Add(125, "0", "FriseEvenementH", "Evènement au dessus", "imageMso=", "BlackAndWhiteGrayscale", "InsererZoneEG", "")
		table.Rows.Add(126, "0", "FriseEvenementB", "Evènement en dessous", "imageMso=", "BlackAndWhiteInverseGrayscale", "InsererZoneEG", "")
		table.Rows.Add(127, "0", "", "Outils frise", "imageMso=", "ControlsGalleryClassic", "OutilsFrise", "")
		' num 211 closes the history group even though its number is higher than those of the
		' sciences rows that follow.
		table.Rows.Add(211, "0", "", "Images", "imageMso=", "PhotoAlbumInsert", "ImagesHistoire", "")

		'Sciences
		table.Rows.Add(128, "0", "", "Schéma électricité", "image=", "Amperemetre", "Electricite", "")
		table.Rows.Add(129, "0", "", "Schéma chimie", "image=", "Becher", "ChimieSchema", "")
		table.Rows.Add(130, "0", "", "Atomes", "image=", "Atome", "Atome", "")
		table.Rows.Add(131, "0", "", "Equations chimie", "image=", "Chimie", "Chimie", "")
		table.Rows.Add(132, "0", "", "Sécurité", "image=", "Toxique", "Securite", "")
		table.Rows.Add(133, "0", "", "Schéma optique", "image=", "optique", "Optique", "")
		table.Rows.Add(134, "0", "", "Schéma mécanique", "image=", "mecanique", "Mecanique", "")
		table.Rows.Add(135, "0", "", "Autres Schémas", "imageMso=", "PhotoAlbumInsert", "AutreSchema", "")
		table.Rows.Add(136, "0", "", "Paint", "image=", "paint2", "Paint", "")
		'----Paint
		table.Rows.Add(137, "11", "ShapeFillColorPicker", "Pot peinture")
		' Rows num 137 to 140 repeat two built-in colour pickers. Going by the GetOutils names,
		' typeId 11 marks the small-icon pair and typeId 12 the large-icon pair. The same idMso
		' therefore appears twice, and typeId is the column that separates the two copies.
		table.Rows.Add(138, "11", "ShapeOutlineColorPicker", "Couleur du trait")
		table.Rows.Add(139, "12", "ShapeFillColorPicker", "Pot peinture")
		table.Rows.Add(140, "12", "ShapeOutlineColorPicker", "Couleur du trait")

		'Mettre derrière ou devant pour les icones
		table.Rows.Add(141, "1", "ObjectBringToFront", "Mettre en avant")
		' In the same way, typeId 1 marks the small-icon pair (num 141, 142) and typeId 13 the
		' large-icon pair (num 143, 144) for the same two built-in ordering controls.
		table.Rows.Add(142, "1", "ObjectSendBackward", "Mettre en arrière")
		table.Rows.Add(143, "13", "ObjectBringToFront", "Mettre en avant")
		table.Rows.Add(144, "13", "ObjectSendBackward", "Mettre en arrière")

		'Word
		'Alignement, Numérotation, Puces, Indice, Exposant, Barré
		table.Rows.Add(145, "16", "", "Alignement")
		' typeId 12 also covers the numbering and bullet galleries, while num 145 above is the one
		' row with typeId 16.
		table.Rows.Add(146, "12", "NumberingGalleryWord", "Numérotation")
		table.Rows.Add(147, "12", "BulletsGalleryWord", "Puces")
		table.Rows.Add(148, "14", "Subscript", "Indice")
		' Indice, Exposant and Barré each appear twice with the same idMso. typeId 14 is on the
		' rows GetOutils names as large icons (148, 150, 152), and typeId 15 is on the small-icon
		' ones (149, 151, 153).
		table.Rows.Add(149, "15", "Subscript", "Indice")
		table.Rows.Add(150, "14", "Superscript", "Exposant")
		table.Rows.Add(151, "15", "Superscript", "Exposant")
		table.Rows.Add(152, "14", "Strikethrough", "Barré")
		table.Rows.Add(153, "15", "Strikethrough", "Barré")


		'Mettre des iconesMso, iconesImage1, iconesImage2, etc...in iconesImage2 etc... pour afficher, enlever à l'ouverture du ruban
		table.Rows.Add(154, "30", "Ensemble 6 outils", "")


		' The last row above (num 154, typeId 30) has its caption in idMso and an empty label; it
		' is the one typeId 30 row. AcceptChanges is not called, so every returned row still has
		' RowState Added.
		Return table
	End Function

	''' <summary>
	''' Builds a new ArrayList of classeOutils entries, each made from an entry number, a display
	''' name and a group name. The numbers match the GetTable num values one for one. The names are
	''' worded differently, e.g. "Crayon 5 couleurs" for num 16, whose table label is "Crayon5", and
	''' the order differs too, so join the two on the number.
	''' </summary>
	Function GetOutils() As ArrayList
		' ArrayList stores items as Object, so readers must cast each item back to classeOutils.
		' The list keeps insertion order, which groups the entries by their third argument.
		tableOutils = New ArrayList()
		' The groups used are General, Texte, TexteInserer, Commentaire, Maths, Tableau, Fraction,
		' Histoire, Sciences and Word. They are plain strings with no shared constant, so a
		' misspelt group name would not match the others.
		tableOutils.Add(New classeOutils(1, "Nouveau", "General"))
		tableOutils.Add(New classeOutils(2, "Orientation", "General"))
		tableOutils.Add(New classeOutils(3, "Saut de page", "General"))
		tableOutils.Add(New classeOutils(4, "Marge étroite", "General"))

		tableOutils.Add(New classeOutils(5, "Style Brisato", "Texte"))
		tableOutils.Add(New classeOutils(6, "Colorier ligne 3", "Texte"))
		tableOutils.Add(New classeOutils(7, "Colorier ligne 2", "Texte"))
		tableOutils.Add(New classeOutils(8, "Surligner blanc/C1", "Texte"))
		tableOutils.Add(New classeOutils(9, "Surligner C1/C2", "Texte"))
		tableOutils.Add(New classeOutils(10, "Colorier Mots", "Texte"))
		tableOutils.Add(New classeOutils(11, "Traiter Nombre", "Texte"))
		tableOutils.Add(New classeOutils(12, "Colorier Ponctuation", "Texte"))
		tableOutils.Add(New classeOutils(13, "Effacer couleurs", "Texte"))
		tableOutils.Add(New classeOutils(14, "Encadrer", "Texte"))
		tableOutils.Add(New classeOutils(15, "Enlever Cadre", "Texte"))
		tableOutils.Add(New classeOutils(16, "Crayon 5 couleurs", "Texte"))
		tableOutils.Add(New classeOutils(18, "Correcteur ON/OFF", "Texte"))
		tableOutils.Add(New classeOutils(19, "Langue du correcteur", "Texte"))


		' TexteInserer includes the menu header entries 200 and 201 next to the entries listed
		' after them in GetTable. It places 212 and 213 by topic rather than by number.
		tableOutils.Add(New classeOutils(20, "Numéro page", "TexteInserer"))
		tableOutils.Add(New classeOutils(21, "En-tête prédéfini", "TexteInserer"))
		tableOutils.Add(New classeOutils(22, "Modifier l'entête", "TexteInserer"))
		tableOutils.Add(New classeOutils(23, "Effacer l'entête", "TexteInserer"))
		tableOutils.Add(New classeOutils(24, "Caractères spéciaux Langues", "TexteInserer"))
		tableOutils.Add(New classeOutils(25, "Caractères Phonétiques", "TexteInserer"))
		tableOutils.Add(New classeOutils(200, "Menu Dates", "TexteInserer"))
		tableOutils.Add(New classeOutils(26, "Date en français", "TexteInserer"))
		tableOutils.Add(New classeOutils(27, "Date en anglais", "TexteInserer"))
		tableOutils.Add(New classeOutils(28, "Date en allemand", "TexteInserer"))
		tableOutils.Add(New classeOutils(29, "Date en espagnol", "TexteInserer"))
		tableOutils.Add(New classeOutils(30, "Date en italien", "TexteInserer"))
		tableOutils.Add(New classeOutils(212, "Date en néerlandais", "TexteInserer"))
		tableOutils.Add(New classeOutils(31, "Conjugaison", "TexteInserer"))
		tableOutils.Add(New classeOutils(32, "Titres", "TexteInserer"))
		tableOutils.Add(New classeOutils(201, "Menu Evaluation", "TexteInserer"))
		tableOutils.Add(New classeOutils(33, "Evaluation en français", "TexteInserer"))
		tableOutils.Add(New classeOutils(34, "Evaluation en anglais", "TexteInserer"))
		tableOutils.Add(New classeOutils(35, "Evaluation en allemand", "TexteInserer"))
		tableOutils.Add(New classeOutils(36, "Evaluation en espagnol", "TexteInserer"))
		tableOutils.Add(New classeOutils(37, "Evaluation en italien", "TexteInserer"))
		tableOutils.Add(New classeOutils(38, "Nom-Classe-Date", "TexteInserer"))
		tableOutils.Add(New classeOutils(39, "Grammaire Montessori", "TexteInserer"))
		tableOutils.Add(New classeOutils(40, "Grammaire primaire", "TexteInserer"))
		tableOutils.Add(New classeOutils(213, "Grammaire college", "TexteInserer"))

		' Commentaire covers the highlighting and note entries, num 41 to 50.
		tableOutils.Add(New classeOutils(41, "Surligner - Enlever", "Commentaire"))
		tableOutils.Add(New classeOutils(42, "Surligner - Jaune", "Commentaire"))
		tableOutils.Add(New classeOutils(43, "Surligner - Vert", "Commentaire"))
		tableOutils.Add(New classeOutils(44, "Surligner - Bleu", "Commentaire"))
		tableOutils.Add(New classeOutils(45, "Surligner - Rose", "Commentaire"))
		tableOutils.Add(New classeOutils(46, "Surligner - Gris", "Commentaire"))
		tableOutils.Add(New classeOutils(47, "Surlignage vers notes", "Commentaire"))
		tableOutils.Add(New classeOutils(48, "Surlignage vers plan", "Commentaire"))
		tableOutils.Add(New classeOutils(49, "Creer notes", "Commentaire"))
		tableOutils.Add(New classeOutils(50, "Note vers plan", "Commentaire"))

		' Each header number from 202 to 205 is listed just before its own operation entries.
		tableOutils.Add(New classeOutils(202, "Menu Addition", "Maths"))
		tableOutils.Add(New classeOutils(51, "Poser une addition", "Maths"))
		tableOutils.Add(New classeOutils(52, "Gabarit d'addition", "Maths"))
		tableOutils.Add(New classeOutils(53, "Addition 2 nombres", "Maths"))
		tableOutils.Add(New classeOutils(54, "Addition 3 nombres", "Maths"))
		tableOutils.Add(New classeOutils(55, "Addition durée", "Maths"))
		tableOutils.Add(New classeOutils(56, "Addition à trous", "Maths"))
		tableOutils.Add(New classeOutils(203, "Menu Soustractionn", "Maths"))

		tableOutils.Add(New classeOutils(57, "Poser une soustraction", "Maths"))
		tableOutils.Add(New classeOutils(58, "Gabarit de soustraction", "Maths"))
		tableOutils.Add(New classeOutils(59, "Soustraction 2 nombres", "Maths"))
		tableOutils.Add(New classeOutils(60, "Soustraction durée", "Maths"))
		tableOutils.Add(New classeOutils(61, "Soustraction à trous", "Maths"))
		tableOutils.Add(New classeOutils(204, "Menu Multiplication", "Maths"))

		tableOutils.Add(New classeOutils(62, "Poser une multiplication", "Maths"))
		tableOutils.Add(New classeOutils(63, "Gabarit de multiplication", "Maths"))
		tableOutils.Add(New classeOutils(64, "Multiplication 2 nombres", "Maths"))
		tableOutils.Add(New classeOutils(65, "Multiplication à trous", "Maths"))
		tableOutils.Add(New classeOutils(205, "Menu Division", "Maths"))

		tableOutils.Add(New classeOutils(66, "Poser une division euclidienne", "Maths"))
		tableOutils.Add(New classeOutils(67, "Gabarit de division euclidienne", "Maths"))
		tableOutils.Add(New classeOutils(68, "Poser une division décimale", "Maths"))
		tableOutils.Add(New classeOutils(69, "Gabarit de division décimale", "Maths"))
		tableOutils.Add(New classeOutils(70, "Division 2 nombres", "Maths"))
		tableOutils.Add(New classeOutils(71, "Division à trous", "Maths"))
		tableOutils.Add(New classeOutils(206, "Menu 4 opérations complet", "Maths"))
		tableOutils.Add(New classeOutils(207, "Menu 4 opérations simplifié", "Maths"))
		tableOutils.Add(New classeOutils(208, "Menu opérations de durée", "Maths"))
		tableOutils.Add(New classeOutils(72, "Barrer une case", "Maths"))
		' num 210 is listed after 72 here, while GetTable adds it after num 79. This is another
		' place where the two collections differ in order.
		tableOutils.Add(New classeOutils(210, "Effacer retenues", "Maths"))
		tableOutils.Add(New classeOutils(73, "Tables Addition", "Maths"))
		tableOutils.Add(New classeOutils(74, "Tables Multiplication", "Maths"))
		tableOutils.Add(New classeOutils(75, "Table Diviseur", "Maths"))
		tableOutils.Add(New classeOutils(76, "Calculatrice", "Maths"))
		tableOutils.Add(New classeOutils(77, "Diviseurs d'un nombre", "Maths"))
		tableOutils.Add(New classeOutils(78, "GeoGebra", "Maths"))
		tableOutils.Add(New classeOutils(79, "Cabri", "Maths"))

		' Menu 209 comes just before the nine conversion entries 80 to 88, the same grouping as in
		' the table.
		tableOutils.Add(New classeOutils(209, "Menu tableaux de conversion", "Maths"))
		tableOutils.Add(New classeOutils(80, "Conversion longueur", "Maths"))
		tableOutils.Add(New classeOutils(81, "Conversion masse", "Maths"))
		tableOutils.Add(New classeOutils(82, "Conversion capacité", "Maths"))
		tableOutils.Add(New classeOutils(83, "Conversion aire", "Maths"))
		tableOutils.Add(New classeOutils(84, "Conversion volume", "Maths"))
		tableOutils.Add(New classeOutils(85, "Tableau vide", "Maths"))
		tableOutils.Add(New classeOutils(86, "MCDU", "Maths"))
		tableOutils.Add(New classeOutils(87, "Grands nombres", "Maths"))
		tableOutils.Add(New classeOutils(88, "Nombres décimaux", "Maths"))

		tableOutils.Add(New classeOutils(89, "Règle graduée - axe College", "Maths"))
		tableOutils.Add(New classeOutils(90, "Règle graduée primaire", "Maths"))
		tableOutils.Add(New classeOutils(91, "Symboles - mini éditeur", "Maths"))
		tableOutils.Add(New classeOutils(92, "Editeur Microsoft", "Maths"))
		tableOutils.Add(New classeOutils(93, "Colorier équations", "Maths"))
		tableOutils.Add(New classeOutils(94, "Colorier parenthèses", "Maths"))
		tableOutils.Add(New classeOutils(95, "Colorier nombres relatifs", "Maths"))
		tableOutils.Add(New classeOutils(96, "Tableaux de proportionnalité", "Maths"))
		tableOutils.Add(New classeOutils(97, "Décrire arbre probabilité", "Maths"))
		tableOutils.Add(New classeOutils(98, "Tracer arbre probabilité", "Maths"))

		' Tableau covers num 99 to 111: the table creation entry, then the text colour, background
		' and row or column marking entries.
		tableOutils.Add(New classeOutils(99, "Créer un tableau", "Tableau"))
		tableOutils.Add(New classeOutils(100, "Tableau : Texte en 3 couleurs En-tête noir", "Tableau"))
		tableOutils.Add(New classeOutils(101, "Tableau : Texte en 3 couleurs", "Tableau"))
		tableOutils.Add(New classeOutils(102, "Tableau : Texte en 2 couleurs En-tête noir", "Tableau"))
		tableOutils.Add(New classeOutils(103, "Tableau : Texte en 2 couleurs", "Tableau"))
		tableOutils.Add(New classeOutils(104, "Tableau : Texte du tableau noir", "Tableau"))
		tableOutils.Add(New classeOutils(105, "Tableau : Texte première colonne noir", "Tableau"))
		tableOutils.Add(New classeOutils(106, "Tableau : colonne fond jaune/blanc", "Tableau"))
		tableOutils.Add(New classeOutils(107, "Tableau : colonne fond jaune/gris", "Tableau"))
		tableOutils.Add(New classeOutils(108, "Tableau : Effacer couleurs de fond", "Tableau"))
		tableOutils.Add(New classeOutils(109, "Tableau : Repérer une colonne", "Tableau"))
		tableOutils.Add(New classeOutils(110, "Tableau : Repérer une ligne", "Tableau"))
		tableOutils.Add(New classeOutils(111, "Tableau : Désélectionner ligne/colonne", "Tableau"))

		tableOutils.Add(New classeOutils(112, "Fraction 1 à 1/9", "Fraction"))
		tableOutils.Add(New classeOutils(113, "Outil fraction Microsoft", "Fraction"))
		tableOutils.Add(New classeOutils(114, "Fraction barre/pizza", "Fraction"))
		tableOutils.Add(New classeOutils(115, "Fenêtre picbille", "Fraction"))
		tableOutils.Add(New classeOutils(116, "Fenêtre MHM", "Fraction"))
		tableOutils.Add(New classeOutils(117, "Décomposition décimale", "Fraction"))
		tableOutils.Add(New classeOutils(118, "Réglettes", "Fraction"))

		' Histoire holds 119 to 127 plus 211, the same entries as the frise rows of the table.
		tableOutils.Add(New classeOutils(119, "Frise", "Histoire"))
		tableOutils.Add(New classeOutils(120, "Périodes colorées", "Histoire"))
		tableOutils.Add(New classeOutils(121, "Barre", "Histoire"))
		tableOutils.Add(New classeOutils(122, "Rupture de temps", "Histoire"))
		tableOutils.Add(New classeOutils(123, "Zone pour graduation haut", "Histoire"))
		tableOutils.Add(New classeOutils(124, "Zone pour graduation bas", "Histoire"))
		tableOutils.Add(New classeOutils(125, "Zone évènement en haut", "Histoire"))
		tableOutils.Add(New classeOutils(126, "Zone évènement en bas", "Histoire"))
		tableOutils.Add(New classeOutils(127, "Outils Frise", "Histoire"))
		tableOutils.Add(New classeOutils(211, "Image Histoire", "Histoire"))

		tableOutils.Add(New classeOutils(128, "Schéma électricité", "Sciences"))
		tableOutils.Add(New classeOutils(129, "Schéma chimie", "Sciences"))
		tableOutils.Add(New classeOutils(130, "Schéma Atomes", "Sciences"))
		tableOutils.Add(New classeOutils(131, "Equation chimique", "Sciences"))
		tableOutils.Add(New classeOutils(132, "Symboles Sécurité", "Sciences"))
		tableOutils.Add(New classeOutils(133, "Schéma optique", "Sciences"))
		tableOutils.Add(New classeOutils(134, "Schéma mécanique", "Sciences"))
		tableOutils.Add(New classeOutils(135, "Autres schémas", "Sciences"))
		tableOutils.Add(New classeOutils(136, "Paint", "Sciences"))

		' The names in the Word group say which copy of each repeated idMso is the small or the
		' large icon. This gives the icon size for typeId 11/12, 1/13 and 15/14.
		tableOutils.Add(New classeOutils(137, "Pot peinture - petite icône", "Word"))
		tableOutils.Add(New classeOutils(138, "Couleur Trait - petite icône", "Word"))
		tableOutils.Add(New classeOutils(139, "Pot peinture - grande icône", "Word"))
		tableOutils.Add(New classeOutils(140, "Couleur Trait - grande icône", "Word"))

		tableOutils.Add(New classeOutils(141, "Mettre devant - petite icône", "Word"))
		tableOutils.Add(New classeOutils(142, "Mettre derrière - petite icône", "Word"))
		tableOutils.Add(New classeOutils(143, "Mettre devant - grande icône", "Word"))
		tableOutils.Add(New classeOutils(144, "Mettre derrière - grande icône", "Word"))

		'Alignement, Numérotation, Puces, Indice, Exposant, Barré
		tableOutils.Add(New classeOutils(145, "Alignement", "Word"))
		tableOutils.Add(New classeOutils(146, "Numérotation", "Word"))
		tableOutils.Add(New classeOutils(147, "Puces", "Word"))
		tableOutils.Add(New classeOutils(148, "Indice - grande icône", "Word"))
		tableOutils.Add(New classeOutils(149, "Indice - petite icône", "Word"))
		tableOutils.Add(New classeOutils(150, "Exposant - grande icône", "Word"))
		tableOutils.Add(New classeOutils(151, "Exposant - petite icône", "Word"))
		tableOutils.Add(New classeOutils(152, "Barré - grande icône", "Word"))
		tableOutils.Add(New classeOutils(153, "Barré - petite icône", "Word"))
		' num 154 is the last entry in both collections.
		tableOutils.Add(New classeOutils(154, "Ensemble 6 outils (Aligner etc.)", "Word"))

		' The list is returned as built; it is not sorted here and it is not checked for repeated
		' numbers.
		Return tableOutils
	End Function
End Module
