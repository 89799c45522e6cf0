/*
 * Defines an internal class holding only an empty constructor and a private float constant,
 * DISPLAY_IMAGE_SCALE, set to 0.2.
 */
namespace GarsaVex.Helper
{
    internal class GalraTorDrawOblerioController
    {
        #region Constructors

        public GalraTorDrawOblerioController()
        {
        }

        #endregion Constructors

        #region Fields

        private const float DISPLAY_IMAGE_SCALE = 0.2f;

        #endregion Fields
    }
}
