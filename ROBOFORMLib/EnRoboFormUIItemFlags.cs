/*
 * Item flags where Normal is zero and Hidden, Disabled and Bold each use a distinct bit: 1, 2 and
 * 256.
 */
namespace ROBOFORMLib
{
    public enum EnRoboFormUIItemFlags
    {
        #region Definitions
        
        enRFUIFlags_Normal = 0,
        
        enRFUIFlags_Hidden = 1,
        
        enRFUIFlags_Disabled = 2,
        
        enRFUIFlags_Bold = 256,
        #endregion
    }
}
