''' <summary>
''' Named numbers of FrmInformationPiece: TAB_ names index strTabVocab (the vocab row read at sign-in),
''' _Ll names are string numbers of the ObjNet_API_SyPret string table.
''' </summary>
Module ConstantesRes

    ' strTabVocab indexes, by the data each caption heads: 11 part reference (nom_idpiece),
    ' 7 part family (nom_famp), 2 store (nom_mag), 3 address (nom_adr), 12 serial number
    ' (nom_num_serie, the numserie columns), 13 configuration (nom_configuration, the numconfig columns).
    Public Const TAB_REF As Short = 11
    Public Const TAB_FAMILLE As Short = 7
    Public Const TAB_MAGASIN As Short = 2
    Public Const TAB_ADRESSE As Short = 3
    Public Const TAB_NUM_SERIE As Short = 12
    Public Const TAB_CONFIGURATION As Short = 13

    ' String numbers (LireChaine)
    Public Const _LlDesignation As Short = 1001 ' Désignation
    Public Const _LlMarque As Short = 1002 ' Marque
    Public Const _LlPrixAchatMoyen As Short = 1003 ' Prix d'achat moyen
    Public Const _LlQteCommandee As Short = 1004 ' Quantité commandée
    Public Const _LlQteDemandee As Short = 1005 ' Quantité demandée
    Public Const _LlImage As Short = 1006 ' Image
    Public Const _LlUnite As Short = 1007 ' Unité
    Public Const _LlPieMagDat As Short = 1008 ' Date d'entrée en magasin
    Public Const _LlEnReparation As Short = 1009 ' En réparation
    Public Const _LlRepertoire As Short = 1010 ' Répertoire
    Public Const _LlListDepotStocke As Short = 1011 ' Emplacements où la pièce est stockée
    Public Const _LlQuantite As Short = 1012 ' Quantité
    Public Const _LlPretConsultPiece As Short = 1013 ' Prêts de la pièce
    Public Const _LlNumLigne As Short = 1014 ' N° de ligne
    Public Const _LlPortLigPret As Short = 1015 ' Porteur
    Public Const _LlQuantitePret As Short = 1016 ' Quantité
    Public Const _LlCout As Short = 1017 ' Coût
    Public Const _LlDatePretDemandee As Short = 1018 ' Date de prêt demandée
    Public Const _LlDatePretReelle As Short = 1019 ' Date de prêt réelle
    Public Const _LlDateRetourDemandee As Short = 1020 ' Date de retour demandée
    Public Const _LlNumCmande As Short = 1021 ' N° de commande
    Public Const _LlEtatDepart As Short = 1022 ' État au départ
    Public Const _LlEtatRetour As Short = 1023 ' État au retour
    Public Const _LlCommentaireDepart As Short = 1024 ' Commentaire au départ
    Public Const _LlCommentaireRetour As Short = 1025 ' Commentaire au retour
    Public Const _LlCatLibeTier As Short = 1026 ' Tiers
    Public Const _LlCatRefCdtTi As Short = 1027 ' Référence chez le tiers
    Public Const _LlPrixCatalogue As Short = 1028 ' Prix catalogue
    Public Const _LlDevise As Short = 1029 ' Devise
    Public Const _LlEffeDelaLivr As Short = 1030 ' Délai de livraison
    Public Const _LlFournisseur As Short = 1031 ' Fournisseur
    Public Const _LlNumCommandeCde As Short = 1032 ' N° de commande
    Public Const _LlNumLigneCde As Short = 1033 ' N° de ligne
    Public Const _LlQteCommandeeLigne As Short = 1034 ' Quantité commandée
    Public Const _LlPrixUnitaire As Short = 1035 ' Prix unitaire
    Public Const _LlPieLigCmdQteLivr As Short = 1036 ' Quantité livrée
    Public Const _LlNumReparation As Short = 1037 ' N° de réparation
    Public Const _LlLibelRepar As Short = 1038 ' Libellé de la réparation
    Public Const _LlTypeReparation As Short = 1039 ' Type
    Public Const _LlTiersReparation As Short = 1040 ' Tiers
    Public Const _LlObjetReparation As Short = 1041 ' Objet
    Public Const _LlDateDepartReelle As Short = 1042 ' Date de départ réelle
    Public Const _LlNumSerie As Short = 1043 ' N° de série
    Public Const _LlConfiguration As Short = 1044 ' Configuration
    Public Const _LlStatut As Short = 1045 ' Statut
    Public Const _LlElementReservation As Short = 1046 ' Élément de réservation
    Public Const _LlMagasin As Short = 1047 ' Magasin
    Public Const _LlReferent As Short = 1048 ' Référent
    Public Const _LlFrequenceVerif As Short = 1049 ' Fréquence de vérification
    Public Const _LlEnLocation As Short = 1050 ' En location
    Public Const _LlDateRetourLocation As Short = 1051 ' Date de retour de location

End Module
