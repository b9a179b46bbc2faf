/*
 * Gets and saves users as dsdUsers, and lists available properties as dsdProperties.
 */
namespace LorlaLio.BF2.Server {
	using LorlaLio.BF2.Server.Data;
	
	public interface IUser {
		dsdUsers GetUsers(string Token);
		void SaveUsers(string Token, dsdUsers dsUsers);
		dsdProperties GetAvailProperties(string Token);
    }

}
