' Designer-generated partial form class that declares the quiz editor's controls: media URL, start
' and end text boxes with load and play buttons, a difficulty combo box, a tag-regeneration button
' and a panel. It also holds private references to a CL_MOTEUR and an _CL_FormQuiz object.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormQuiz
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events through Handles clauses, and Friend
    ''' makes them reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents Obj_Zt_Questionnaire_Media_End As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Zt_Questionnaire_Media_Start As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Zt_Questionnaire_Media_EtiUrl As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_Questionnaire_Media_Url As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Bt_Questionnaire_Media_Play As System.Windows.Forms.Button
    Friend WithEvents Obj_Bt_Questionnaire_Charger_Media As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Obj_Zt_Questionnaire_Difficulte As System.Windows.Forms.ComboBox
    Friend WithEvents Obj_Bt_Regenerer_Tags As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    Private MOTEUR As CL_MOTEUR             'Acces au classe
    Private FCT As _CL_FormQuiz             'Acces à la class

End Class
