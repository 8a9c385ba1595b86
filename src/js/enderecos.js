// Offers the signed-in client's saved addresses whose name holds the text typed in the name box;
// a pick puts the address id into the id box and fires its change, which posts it back.
function EnderecoAutoComplete(nameSelector, idSelector) {
    $(nameSelector).autocomplete({
        source: "enderecos.ashx",
        select: function (event, ui) {
            $(idSelector).val(ui.item.id).change();
        }
    });
}
