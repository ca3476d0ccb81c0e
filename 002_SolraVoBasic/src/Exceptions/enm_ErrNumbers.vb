Namespace Exceptions
''' <summary>
''' Enumération des erreurs en fonction du numéro ErrNum de VBException
''' </summary>
Public Enum enm_ErrNumbers
    ''' <summary>
    ''' Autre erreur
    ''' </summary>
    Other = 1

    ''' <summary>
    ''' Erreur de construction d'un Form
    ''' </summary>
    FormConstructorError = 9000
    ''' <summary>
    ''' Value out of range
    ''' </summary>
    ValueOutOfRange = 9020
    ''' <summary>
    ''' Privilege utilisateur insuffisant
    ''' </summary>
    UserPrivilegeInsufficient = 9090
    ''' <summary>
    ''' Erreur de License
    ''' </summary>
    Licence = 9100
    ''' <summary>
    ''' Méthode pas encore implémentée
    ''' </summary>
    NotImplemented = 9150
    ''' <summary>
    ''' Fonctionnalité non supportées
    ''' </summary>
    NotSupported = 9160
    ''' <summary>
    ''' Elément non trouvé
    ''' </summary>
    NotFound = 9170
    ''' <summary>
    ''' Besoin de traiter l'événement soit même
    ''' </summary>
    NeedHandleEvent = 9180
    ''' <summary>
    ''' Input value is empty
    ''' </summary>
    InputValueIsEmpty = 9200
    ''' <summary>
    ''' Timeout
    ''' </summary>
    TimeOut = 9210
    ''' <summary>
    ''' Action canceled by user
    ''' </summary>
    ActionCanceledByUser = 9999
End Enum
End Namespace
