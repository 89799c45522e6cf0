using System.IO;

namespace HouseBaseData
{
    /// <summary>
    /// The house's shopping cart for the vendor's shop (node Shop/Cart of the data root, one
    /// property per product). Missing from HouseBaseData; only what the main page uses.
    /// </summary>
    public partial class HBShop
    {
        private readonly HouseBaseNode _cart = new HouseBaseNode(Path.Combine(GlobalParameters.HouseBaseRoot, "Shop", "Cart"));

        public bool HasCartItems
        {
            get { return Directory.Exists(_cart.HouseBasePath) && Directory.GetFiles(_cart.HouseBasePath, "*.txt").Length > 0; }
        }

        public void ClearCart()
        {
            if (!Directory.Exists(_cart.HouseBasePath))
            {
                return;
            }
            foreach (string file in Directory.GetFiles(_cart.HouseBasePath, "*.txt"))
            {
                _cart.DeleteText(Path.GetFileNameWithoutExtension(file));
            }
        }
    }
}
