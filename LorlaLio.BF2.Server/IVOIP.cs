/*
 * Gets and sets VOIP info as one dsdVOIP, each taking a Token.
 */
namespace LorlaLio.BF2.Server {
    using LorlaLio.BF2.Server.Data;

    public interface IVOIP {
        dsdVOIP GetVOIPInfo(string Token);
        void SetVOIPInfo(string Token, dsdVOIP dsVOIPInfo);
    }

}
