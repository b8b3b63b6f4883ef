/*
 * Defines numeric codes one to eight that name kinds of matrix, running from identity through
 * scale, translation and two-by-two forms to general.
 */
namespace PCSS {
    using System.Runtime.InteropServices;

    
    /// <summary>
    /// Sixteen is the TypeLibTypeFlags.FHidden value, which hides this enum from type library
    /// browsers.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(16)))]
public enum MatrixConstants {
        
        gmmIdentity = 1,
        
        gmmScale = 2,
        
        gmmTranslation = 3,
        
        gmmScalePlusTranslation = 4,
        
        gmmTwoByTwo = 5,
        
        gmmTwoByTwoPlusTranslation = 6,
        
        gmmGeneral = 7,
        
        gmmGeneralMinusProjAndOverallScale = 8,
    }

}
