// Stands for ASP.NET Identity (Microsoft.AspNet.Identity.Core), which isn't served here: only the
// extension the site calls, reading the user id the way a signed-in identity carries it.
using System.Security.Claims;
using System.Security.Principal;

namespace Microsoft.AspNet.Identity
{
    public static class IdentityExtensions
    {
        /// <summary>
        /// The user id of a claims identity (its NameIdentifier claim); null for any other identity
        /// or when the claim is missing.
        /// </summary>
        public static string GetUserId(this IIdentity identity)
        {
            var claims = identity as ClaimsIdentity;
            var claim = claims == null ? null : claims.FindFirst(ClaimTypes.NameIdentifier);
            return claim == null ? null : claim.Value;
        }

        /// <summary>
        /// The user name of the identity; null when no user is signed in.
        /// </summary>
        public static string GetUserName(this IIdentity identity)
        {
            return identity == null || !identity.IsAuthenticated ? null : identity.Name;
        }
    }
}
