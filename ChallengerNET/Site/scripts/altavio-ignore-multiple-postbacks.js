/* The pages' partial postbacks: one started while another runs is dropped, so a save is sent once (Mono's image
   button posts back from its click script and then submits its form as well). Loaded by the pages' ScriptManager
   (the PopUpMain, PopUpMap, PopUpMap2 and Config masters, ShowPanel, ShowMap, ShowMedia). */
if (window.Sys && Sys.WebForms && Sys.WebForms.PageRequestManager) {
    Sys.WebForms.PageRequestManager.getInstance().add_initializeRequest(function (sender, args) {
        if (sender.get_isInAsyncPostBack()) args.set_cancel(true);
    });
}
