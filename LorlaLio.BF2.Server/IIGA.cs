/*
 * Contract to load and save a dsdIGA dataset; unlike its sibling contracts, no token is passed.
 */
using LorlaLio.BF2.Server.Data;

namespace LorlaLio.BF2.Server{
	public interface IIGA{
		dsdIGA GetIGA();
		void SaveIGA(dsdIGA ds);
	}
}
