/*
 * Holds four strings for one user, a user name, a source key and two database values, filled
 * either by the four-argument constructor or one by one through get/set method pairs rather than
 * properties.
 */
using System;

namespace JallaTor
{
    public class User
    {
        private String userName;
        private String sourceKey;
        private String sandboxDB;
        private String merchantDB;
        public User(String userName, String sourceKey,String sandboxDB,String merchantDB)
        {
            this.userName = userName;
            this.sourceKey = sourceKey;
            this.sandboxDB = sandboxDB;
            this.merchantDB = merchantDB;
        }
        /// <summary>
        /// Leaves all four fields null until the matching set methods are called.
        /// </summary>
        public User()
        {
        }
        public System.String getUserName()
        {
            return this.userName;
        }
        public void setUserName(System.String userName)
        {
            this.userName = userName;
        }
        public System.String getSourceKey()
        {
            return this.sourceKey;
        }
        public void setSourceKey(System.String sourceKey)
        {
            this.sourceKey = sourceKey;
        }
        /// <summary>
        /// This pair is spelled with a lowercase "sandbox", unlike the other methods, and C# names
        /// are case-sensitive, so callers must use this exact casing.
        /// </summary>
        public System.String getsandboxDB()
        {
            return this.sandboxDB;
        }
        public void setsandboxDB(System.String sandboxDB)
        {
            this.sandboxDB = sandboxDB;
        }
        public System.String getMerchantDB()
        {
            return this.merchantDB;
        }
        public void setMerchantDB(System.String merchantDB)
        {
            this.merchantDB = merchantDB;
        }
    }
}
