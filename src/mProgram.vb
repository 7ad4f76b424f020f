''' <summary>
''' Holds the program-wide state as module fields and fills it with defaults. ProgParams, STMsg,
''' HTTPPostActions and GetFileName are structures, so assigning Nothing gives each one its default
''' value: strings are Nothing, numbers 0 and dates DateTime.MinValue. They keep these values until
''' Setup_Prog_Params and Setup_Standard_Messages run. The logging routines and HTTP_Post read
''' ProgParams directly, so both setup routines need to run before either is used.
''' </summary>
Module mProgram
    Public ProgParams As tProgramParameters = Nothing
    Public STMsg As sSTMsg = Nothing
    Public HTTPPostActions As sHTTPPostActions = Nothing
    Public GetFileName As sGetFileName = Nothing
    ''' <summary>
    ''' Neither array is allocated in this module.
    ''' </summary>
    Public gaINI_DB_Name() As String 'Array to store the Maximo Database Name. 
    Public gaINI_DB_URLs() As String 'Array to store the Maximo URL.

    ''' <summary>
    ''' Run is 0 and Edit is 1; BL_Display_Mode stores the value as an Int32.
    ''' </summary>
    Public Enum eBL_Mode
        Run
        Edit
    End Enum

    Public Structure sGetFileName
        Dim Title As String
        Dim DefaultFolder As String
        Dim FileName As String
        Dim FileLastPath As String
        Dim FilePath As String
        Dim FileNamePath As String
    End Structure

    ''' <summary>
    ''' The values match the action text that HTTP_Post joins with the object ID and "Response" to
    ''' check the reply node.
    ''' </summary>
    Public Structure sHTTPPostActions
        Dim Create As String
        Dim Query As String
        Dim Sync As String
        Dim Update As String
        Dim Delete As String
    End Structure

    Public Structure sSTMsg
        ' Standard text messages
        Dim AppMsg_Please_enter_your_User As String
        Dim AppMsg_Name As String
        Dim AppMsg_No_User As String
        Dim AppMsg_Password As String
        Dim ERROR_ERROR As String
        Dim ERROR_UCase As String
        Dim Failed_to_Find_Action As String
        Dim FormattingXML As String
        Dim Import_XMLFile As String
        Dim Paste_Data As String
        Dim Post_XML As String
        Dim Ready As String
        Dim Unable_to_Paste_Data As String
    End Structure

    ''' <summary>
    ''' This is a structure, so assigning it to another variable makes a separate copy. Changes to
    ''' shared settings must therefore be written through ProgParams itself.
    ''' </summary>
    Public Structure tProgramParameters
        Dim App_Name As String
        Dim App_Path As String
        Dim App_Error As Boolean
        Dim App_Error_Msg As String
        Dim PROJECT_NAME As String
        Dim PROJECT_NOTES As String
        Dim PROJECT_XMLFP As String
        Dim PROJECT_SMTPHost As String
        Dim PROJECT_SMTPPort As String
        Dim PROJECT_EmailTo As String
        Dim Prj_Path As String
        Dim INIDBArray_MaxSize As Int32
        Dim INISec_PD As String
        Dim INISec_DB_Name As String
        Dim INISec_DB_URLs As String
        Dim Mx_DBID_Authentication As String
        Dim Mx_DBID_UserID As String
        Dim Mx_DBID_UserPwd As String
        Dim Mx_DBID_BaseLanguage As String
        Dim Mx_DBID_TransLanguage As String
        Dim Mx_DBID_ConnectTimeout As Long
        Dim Mx_DBID_ReceiveTimeout As Long
        Dim Mx_DBID_ResolveTimeout As Long
        Dim Mx_DBID_SendTimeout As Long
        Dim Log_Path As String
        Dim Log_FN As String
        Dim Log_DS_Format As String
        Dim Log_Divide_Line As String
        Dim BL_Display_Mode As Int32
        Dim BL_Time_Format As String
        Dim BL_Batch_Duration As DateTime
        Dim BL_Batch_Start_Time As DateTime
        Dim BL_Batch_Finish_Time As DateTime
        Dim BL_Overall_Duration As DateTime
        Dim BL_Overall_Start_Time As DateTime
        Dim BL_Overall_Finish_Time As DateTime
        Dim XMLBody As String
    End Structure

    Public Sub Setup_Prog_Params()
        ProgParams.App_Path = My.Application.Info.DirectoryPath
        ' A trailing backslash is ensured so that file names can be appended directly; for
        ' example, C:\App becomes C:\App\.
        If ProgParams.App_Path.EndsWith("\") = False Then ProgParams.App_Path = ProgParams.App_Path & "\"

        ProgParams.App_Name = "BRAID Post Master - (BPM)"
        ProgParams.App_Error = False
        ProgParams.App_Error_Msg = ""
        ProgParams.PROJECT_NAME = ""
        ProgParams.PROJECT_NOTES = ""
        ProgParams.PROJECT_XMLFP = ""
        ProgParams.Prj_Path = ""

        ProgParams.INIDBArray_MaxSize = 15

        ProgParams.INISec_PD = "BPM_PARAMETERS"

        ProgParams.INISec_DB_Name = "DB_NAME"
        ProgParams.INISec_DB_URLs = "DB_URL"

        ' With Native, HTTP_Post sends the MAXAUTH header; any other value sends no credentials
        ' header.
        ProgParams.Mx_DBID_Authentication = "Native"
        ProgParams.Mx_DBID_UserID = "mxintadm"
        ProgParams.Mx_DBID_UserPwd = "<password>"
        ProgParams.Mx_DBID_BaseLanguage = "EN"
        ProgParams.Mx_DBID_TransLanguage = "EN"

        ' All timeouts are in milliseconds: connect is 120000 (2 minutes), receive and resolve are
        ' 3600000 (1 hour) each, and send is 240000 (4 minutes).
        ProgParams.Mx_DBID_ConnectTimeout = 2 * _
                                                60 * _
                                                  1000
        ProgParams.Mx_DBID_ReceiveTimeout = 60 * _
                                              60 * _
                                               1000
        ProgParams.Mx_DBID_ResolveTimeout = 60 * _
                                              60 * _
                                               1000
        ProgParams.Mx_DBID_SendTimeout = 4 * _
                                            60 * _
                                             1000

        ' While Log_Path is empty, CALSARIX_Write_to_Log writes nothing.
        ProgParams.Log_Path = ""
        ProgParams.Log_FN = ""
        ProgParams.Log_DS_Format = "dd-MMM-yyyy HH:mm:ss"
        ' The mLog_Files routines write this line before most log entries.
        ProgParams.Log_Divide_Line = "****************************************************************************************************"

        ProgParams.BL_Display_Mode = BRAID_BPM.eBL_Mode.Run
        ProgParams.BL_Time_Format = "HH:mm:ss"
        ' Assigning Nothing to a DateTime sets it to DateTime.MinValue, not to a null.
        ProgParams.BL_Batch_Duration = Nothing
        ProgParams.BL_Batch_Start_Time = Nothing
        ProgParams.BL_Batch_Finish_Time = Nothing
        ProgParams.BL_Overall_Duration = Nothing
        ProgParams.BL_Overall_Start_Time = Nothing
        ProgParams.BL_Overall_Finish_Time = Nothing

        ProgParams.XMLBody = ""

        HTTPPostActions.Create = "Create"
        HTTPPostActions.Delete = "Delete"
        HTTPPostActions.Query = "Query"
        HTTPPostActions.Sync = "Sync"
        HTTPPostActions.Update = "Update"

        GetFileName.Title = ""
        GetFileName.DefaultFolder = ""
        GetFileName.FileName = ""
        GetFileName.FileLastPath = ""
        GetFileName.FilePath = ""
        GetFileName.FileNamePath = ""
    End Sub

    ''' <summary>
    ''' ERROR_ERROR has the same "ERROR: " prefix that HTTP_Post puts on its failure texts.
    ''' </summary>
    Public Sub Setup_Standard_Messages()
        STMsg.AppMsg_Please_enter_your_User = "Please enter your User "
        STMsg.AppMsg_Name = "Name"
        STMsg.AppMsg_No_User = "No User "
        STMsg.AppMsg_Password = "Password"
        STMsg.ERROR_ERROR = "ERROR: "
        STMsg.ERROR_UCase = "ERROR"
        STMsg.Failed_to_Find_Action = "ERROR: Failed to Find the 'Action' in the XML data."
        STMsg.FormattingXML = "Formatting the XML text.."
        STMsg.Import_XMLFile = "Importing XML File.."
        STMsg.Paste_Data = "Paste Data"
        STMsg.Post_XML = "Posted XML.."
        STMsg.Ready = "Ready"
        STMsg.Unable_to_Paste_Data = "Unable to Paste the data from the Clipboard."
    End Sub

End Module
