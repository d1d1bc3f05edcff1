/*
 * Names one extended command, ShowOptionsDialog, with value 0.
 */
namespace ROBOFORMLib
{
    public enum FormFiller_ExtendedCommands
    {
        #region Definitions
        
        ffxcmd_ShowOptionsDialog = 0,
        #endregion
    }
}
