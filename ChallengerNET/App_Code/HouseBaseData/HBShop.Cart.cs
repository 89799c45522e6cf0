using System;
using System.IO;
using System.Linq;

namespace HouseBaseData
{
    /// <summary>
    /// Putting a product the user placed on a map into the cart, and the shop's address that
    /// shows the cart.
    /// </summary>
    public partial class HBShop
    {
        /// <summary>
        /// The products the map's "plan and buy" mode offers.
        /// </summary>
        public enum ProductType
        {
            Unknown,
            Cello_1R1S1H,
            Cello_2R1H,
            PhilipsHue,
            MyStrom,
        }

        /// <summary>
        /// Adds one item to the cart: a property named by its shopping code, holding the product and
        /// the element's name.
        /// </summary>
        public void AddCartItem(string product, string shoppingCode, string name)
        {
            _cart.WriteText(shoppingCode.TrimStart('#'), product + "|" + name);
        }

        /// <summary>
        /// The shop's cart page at the given address, with the products in the cart.
        /// </summary>
        public string GenerateShopUrl(string baseUrl)
        {
            string[] products = Directory.Exists(_cart.HouseBasePath)
                ? Directory.GetFiles(_cart.HouseBasePath, "*.txt").Select(file => File.ReadAllText(file).Split('|')[0]).ToArray()
                : new string[0];
            return baseUrl.TrimEnd('/') + "/cart?products=" + Uri.EscapeDataString(string.Join(",", products));
        }
    }
}
