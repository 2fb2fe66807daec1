''' <summary>
''' Models one voting participant: their identity, their remote number and the state of their vote
''' on the current question. The constructor routes values through the property setters so that
''' their text clean-up applies, and it creates the answer dictionary, which is keyed by question
''' tag. _Enregistrer_Vote turns the pending Vote, Temps and Nb_Tentatives into a _CL_VOTE_QUESTION
''' for CL_Questionnaire.QuestionCourante, stores it, then calls _Reinitialiser_Vote.
''' _Resultat_Votes sums the stored entries, either all of them or one category's. The sudden-death
''' counters are read from the shared CL_SEANCE profile options and block any further recording once
''' the participant is eliminated.
''' </summary>
Public Class _CL_PARTICIPANT

	Private m_AdresseElectronique As String = ""
	Private m_Nom As String = "JEAN"
	Private m_NomComplet As String = "JEAN DURAND"

	Public Sub New(ByVal _id As Integer, ByVal _nom As String, ByVal _nomComplet As String, ByVal _numeroUtilisateur As Integer, ByVal _adresseElectronique As String, ByVal _accepteCourriel As Boolean)
		Me.Nom = _nom
		Me.Numero_Telecommande = _id
		Me.NomComplet = _nomComplet
		Me.AdresseElectronique = _adresseElectronique
		Me.Numero_Utilisateur = _numeroUtilisateur
		Me.Autorise = _accepteCourriel
		Me.Liste_Reponses = New Dictionary(Of String, _CL_VOTE_QUESTION)
	End Sub

	Public Sub New()
	End Sub

	Public Property AdresseElectronique As String
		Get
			Return m_AdresseElectronique
		End Get
		Set(value As String)
			' Stored trimmed and lowercased, so values differing only in case or outer spaces are
			' stored the same.
			m_AdresseElectronique = LCase(Trim(value))
		End Set
	End Property
	Public Property Numero_Utilisateur As Integer = 0
	Public Property Autorise As Boolean = False
	Public Property Nom As String
		Get
			Return m_Nom
		End Get
		Set(value As String)
			' Semicolons become colons and tabs become spaces. NomComplet below replaces only
			' semicolons and keeps tabs.
			value = Replace(value, ";", ":")
			value = Replace(value, vbTab, " ")
			m_Nom = value
		End Set
	End Property
	Public Property NomComplet As String
		Get
			Return m_NomComplet
		End Get
		Set(value As String)
			value = Replace(value, ";", ":")
			m_NomComplet = value
		End Set
	End Property
	Public Property Numero_Telecommande As Integer = 1
	Public Property DejaVoté As Boolean = False
	Public Property Vote As String = ""
	Public Property Temps As Double = 0
	Public Property Actif As Boolean = False
	Public Property ControléPar As ENUM_CONTROLEPAR = ENUM_CONTROLEPAR.Participant
	Public Property Batterie As Integer = 49
	Public Property Nb_Tentatives As Integer = 0
	Public ReadOnly Property MortSubite As Boolean
		Get
			' True only when the mode is on and the used chances have reached the allowed number:
			' with 3 chances, 2 used gives False and 3 used gives True.
			Return If(CL_SEANCE.PROFILS._PROFIL.OPTION_Mode_MortSubite = False, False, If(CL_SEANCE.PROFILS._PROFIL.OPTION_Mode_MortSubite_Nb_Chances > Me.MortSubite_Chance, False, True))
		End Get
	End Property
	Public Property MortSubite_Chance As Integer = 0
	Public Property MortSubite_QuizTag As String = ""
	Public ReadOnly Property MortSubite_Level As Integer
		Get
			' -1 when no dictionary exists (parameterless constructor), otherwise the number of
			' distinct question tags recorded.
			Return If(Liste_Reponses Is Nothing, -1, Liste_Reponses.Count)
		End Get
	End Property

	Public Class _CL_Sommes_Resultats_Votes

		Public Property NbReponsesJuste As Integer = 0
		Public Property NbReponses As Integer = 0
		Public Property Reponse_La_Plus_Rapide As Double = 0
		Public Property NbTentatives As Integer = 0
		Public Property Points_Score As Integer = 0
		Public Property Points_Pénalités As Integer = 0
		Public Property Points_Max As Integer = 0
		Public Property Pénalités_Max As Integer = 0
		Public Property TempsReponseTotal As Double = 0
	End Class

	Public Property Liste_Reponses As Dictionary(Of String, _CL_VOTE_QUESTION)

	Public Function _Resultat_Votes(Optional ByVal _catActif As Boolean = False, _
		 Optional ByVal _catId As String = "" _
	) As _CL_Sommes_Resultats_Votes

		Dim Somme As New _CL_Sommes_Resultats_Votes
		With Somme
			For Each _kvp As KeyValuePair(Of String, _CL_VOTE_QUESTION) In Me.Liste_Reponses
				' With _catActif False every entry counts. Otherwise only entries whose Categorie
				' equals _catId, ignoring case and outer spaces.
				If _catActif = False Or Trim(UCase(_catId)) = Trim(UCase(_kvp.Value.Categorie)) Then
					' Poll entries add nothing to scores, maxima or NbReponses, but still add to
					' NbTentatives and TempsReponseTotal below.
					If _kvp.Value.Résultat <> _RESULTAT_VOTE.Sondage Then
						If _kvp.Value.Résultat = _RESULTAT_VOTE.Vrai Then
							.NbReponsesJuste += 1
							' Zero means "not set yet", so the first correct answer sets it and
							' later smaller times replace it: times 4.2 then 2.5 give 2.5.
							If .Reponse_La_Plus_Rapide = 0 Or .Reponse_La_Plus_Rapide > _kvp.Value.Temps Then
								.Reponse_La_Plus_Rapide = _kvp.Value.Temps
							End If
							.Points_Score += _kvp.Value.Point
						ElseIf _kvp.Value.Résultat = _RESULTAT_VOTE.Faux Then
							.Points_Pénalités += _kvp.Value.PointPénalité
						End If
						' Maxima grow for every scored entry, right or wrong, so Points_Max is the
						' score if all had been correct.
						.Points_Max += _kvp.Value.Point
						.Pénalités_Max += _kvp.Value.PointPénalité
						.NbReponses += 1
					End If
					.NbTentatives += _kvp.Value.Nb_Tentatives
					.TempsReponseTotal += _kvp.Value.Temps
				End If
			Next
		End With

		Return Somme


	End Function
	Public Sub _Enregistrer_Vote()

		' An eliminated participant records nothing, and the pending vote fields are not reset
		' either.
		If Me.MortSubite = True Then Exit Sub

		' Items that are not questions store nothing, but the vote is still reset.
		If CL_Questionnaire.QuestionCourante.Est_Une_Question = True Then

			Dim _vote As New _CL_VOTE_QUESTION
			With _vote

				.TagCode = CL_Questionnaire.QuestionCourante.Tag
				.aVoté = Trim(Me.Vote)
				.Nb_Tentatives = Me.Nb_Tentatives
				.Temps = Me.Temps

				' An empty correct answer marks a poll. Otherwise the untrimmed Vote must equal
				' the answer exactly, case included.
				If CL_Questionnaire.QuestionCourante.Select_BonneReponse() = "" Then
					.Résultat = _RESULTAT_VOTE.Sondage
				Else
					.Résultat = IIf(CL_Questionnaire.QuestionCourante.Select_BonneReponse() = Me.Vote, _RESULTAT_VOTE.Vrai, _RESULTAT_VOTE.Faux)
				End If

				.Point = CL_Questionnaire.QuestionCourante.Point
				.PointPénalité = CL_Questionnaire.QuestionCourante.Point_Penalité

				.Categorie = CL_Questionnaire.QuestionCourante.Categorie

				If CL_SEANCE.PROFILS._PROFIL.OPTION_Mode_MortSubite = True Then
					' Elimination is checked before incrementing. With 2 chances, the second wrong
					' answer makes MortSubite True and later calls stop at the first check.
					If .Résultat = _RESULTAT_VOTE.Faux And Me.MortSubite = False Then
						Me.MortSubite_Chance += 1
						Me.MortSubite_QuizTag = .TagCode
					Else
						Me.MortSubite_QuizTag = ""
					End If
				End If

			End With

			' Voting again on the same tag replaces the earlier entry, keeping one entry per
			' question.
			If Me.Liste_Reponses.ContainsKey(_vote.TagCode) = True Then
				Me.Liste_Reponses(_vote.TagCode) = _vote
			Else
				Me.Liste_Reponses.Add(_vote.TagCode, _vote)
			End If

		End If

		_Reinitialiser_Vote()

	End Sub

	''' <summary>
	''' Only the per-question fields are cleared. Stored answers and sudden-death counters persist.
	''' </summary>
	Public Sub _Reinitialiser_Vote()
		Me.DejaVoté = False
		Me.Vote = ""
		Me.Temps = 0
		Me.Nb_Tentatives = 0
	End Sub

End Class
