/*
 * altavio-media.js: the functions the media page Media/ShowMedia.aspx calls from its entries (UserControls/MediaEntry.ascx),
 * written from the entries' onclick and the page's code-behind, which reads its hidden fields (Command, SearchPattern,
 * PosX, PosY) and the entry's metadata as the postback's argument.
 */

function altavioMediaPostBack(metadata, command) {
    altavioById('Command').value = command;
    __doPostBack('', metadata);
}

// An entry with a search pattern opens it (artists, albums, lists); another plays on a click, and a click on its
// symbol opens its pop-up where the click was.
function mediaEntryClicked(entry, e, metadata, searchPattern) {
    var decode = document.createElement('textarea');
    decode.innerHTML = searchPattern || '';
    if (decode.value) {
        altavioById('SearchPattern').value = decode.value;
        altavioMediaPostBack(metadata, '');
        return;
    }
    var symbol = e && e.target && e.target.closest ? e.target.closest('.symbol, .symboltext') : null;
    altavioById('PosX').value = e ? e.pageX : 0;
    altavioById('PosY').value = e ? e.pageY : 0;
    altavioMediaPostBack(metadata, symbol ? 'SymbolClick' : 'MainClick');
}

// The "new list" entry: the new list's name, then the page makes it.
function mediaEntryNewListClick(metadata, text) {
    jPrompt(text, '', '', function (name) {
        if (name) altavioMediaPostBack(metadata, 'NewList|' + name);
    });
}

// An input source's entry selects it.
function mediaEntryInputsClick(entry, metadata) {
    altavioMediaPostBack(metadata, 'Inputs');
}

// A pop-up's list button (Select, Album, Artist, Year, Genre, a saved playlist): the page shows that search pattern.
function mediaSearchPatternPostBack(pattern) {
    altavioById('SearchPattern').value = pattern;
    altavioMediaPostBack('', '');
}
