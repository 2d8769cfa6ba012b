Option Strict On
Option Explicit On


Namespace DalrorioCloudService
    
    ''' <summary>
    ''' Kind of an アップデート, sent by member name as Getアップデート's アップデート区分 and stored as its
    ''' Integer in アップデート.アップデート区分. Values follow the order of the staff form's filter list
    ''' (002_IxleTia/src/_________.2.Designer.vb, cmbフィルタアップデート区分):
    ''' ProgramData = 0, QuestionData = 1, SubjectData = 2, SubjectDataDelete = 3.
    ''' ValraDex's Japanese twin アップデート区分 (Enums.vb) holds the same values:
    ''' 問題データ = 1, 科目データ = 2, 科目データ削除 = 3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UpdateType", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>  _
    Public Enum UpdateType As Integer
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        ProgramData = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        QuestionData = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SubjectData = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        SubjectDataDelete = 3
    End Enum
End Namespace
