/*
 * Numbers six UI event kinds with consecutive values 0 to 5: click, mouse over, mouse down, mouse
 * up, change and drop-down.
 */
namespace ROBOFORMLib
{
    public enum EnRoboFormUIEventCode
    {
        #region Definitions
        
        enRFUIEvent_Click = 0,
        
        enRFUIEvent_MouseOver = 1,
        
        enRFUIEvent_MouseDown = 2,
        
        enRFUIEvent_MouseUp = 3,
        
        enRFUIEvent_Change = 4,
        
        enRFUIEvent_DropDown = 5,
        #endregion
    }
}
