using System;

/// <summary>
/// The subscriptions kept in the cloud data store (a purchase bound to the cloud user and the
/// installation). The cloud service is not rebuilt: this plain stand-in has no subscription, no
/// trial and no address, and records nothing.
/// </summary>
public static partial class CloudDataStoreHelper
{
    /// <summary>
    /// A billing address as the subscription page fills it.
    /// </summary>
    public class SubscriptionAddress
    {
        public string Name { get; set; }
        public string LastName { get; set; }
        public string Address { get; set; }
        public string PostalCode { get; set; }
        public string Location { get; set; }
        public string Country { get; set; }

        /// <summary>
        /// The address as the support mails list it, one line each.
        /// </summary>
        public override string ToString()
        {
            return string.Join(Environment.NewLine, Name + " " + LastName, Address, PostalCode + " " + Location, Country);
        }
    }

    public static bool IsSubscriptionBlocked(string userId, string houseBaseGuid)
    {
        return false;
    }

    public static bool IsSyncHouseBase(string userId, string houseBaseGuid)
    {
        return false;
    }

    /// <summary>
    /// No trial can be had here: answers that it is used.
    /// </summary>
    public static bool HasUsedFreeTrial(string userId, string houseBaseGuid)
    {
        return true;
    }

    /// <summary>
    /// No trial can be started here.
    /// </summary>
    public static bool UseFreeTrial(string userId, string houseBaseGuid)
    {
        return false;
    }

    public static SubscriptionAddress GetHouseBaseSubscriptionAddress(string userId, string houseBaseGuid)
    {
        return new SubscriptionAddress();
    }

    /// <summary>
    /// The purchase is not recorded here (SecurityHelper.HasSubscription stays false).
    /// </summary>
    public static void UserSubscribe(string userId, string houseBaseGuid, SubscriptionAddress address)
    {
    }
}
